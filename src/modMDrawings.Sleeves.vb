' Chooses and places the sleeve symbols for a garment drawing from the style settings held in
' udtStyle. GetSleeveDrawing is the single routine. It reads the sleeve style, length option,
' seam, armhole type, hem shape and cuff, maps each combination to a named block, and passes that
' name to modFunctionCalls.PlaceDrawingSymbolBP. The work runs as four independent passes in a
' fixed order: the sleeve body (with a pleat overlay for pleated sleeves), a hem or liner finish,
' gathers, and then the cuff. A pass whose settings match no case places nothing, so a drawing can
' end up with any subset of these layers.
Imports VB = Microsoft.VisualBasic
Imports PLUSManaged.Math
Imports Microsoft.VisualBasic.FileIO
Imports System.Math
Imports CADEngineCameo.NET
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.Utils

Partial Module modMDrawings

    ''' <summary>
    ''' Reads udtStyle rather than taking parameters, so every field it checks must already hold the
    ''' current choices when it runs. Each branch picks a block name and places it at once, and one
    ''' call can place from zero to five symbols. Example: PleatedLS with ArmholeType Casual, length
    ''' Elbow, a non-Blind seam, a hem shape other than Gathers and cuff None places SetInElbow,
    ''' then CasualPleatedElbow, then NoCuffElbow. The cuff pass adds nothing because None has no
    ''' case there.
    ''' </summary>
    Private Sub GetSleeveDrawing()
        ' Every placement in this routine passes this same pt and nothing here assigns it, so all
        ' symbols share the insertion point that the type's default value gives.
        Dim pt As modStructures.Point2d
        ' Holds only the name of the block about to be placed. Placement calls sit inside the
        ' branches that set a name, so a pass that matches no case never re-places a name left
        ' over from an earlier pass.
        Dim sBlockName As String
        ' SleeveLenOption is copied into an Integer and compared with the four enumLen values
        ' Short, Elbow, Med and Long in every length switch below. A value outside those four
        ' makes each length-keyed pass place nothing.
        Dim intStyle As Integer = udtStyle.SleeveLenOption

        ' Body pass: the sleeve style picks a family of blocks, and most families then branch on
        ' length. For the styles that check the seam, a Blind seam selects the FlaredSleeve block
        ' and any other seam value falls back to the matching SetIn block.
        Select Case udtStyle.SleeveStyle
            ' FlaredShort and FlaredElbow run identical mappings. The style name does not fix the
            ' length; intStyle still decides it.
            Case modEnumerations.enumSleeve.FlaredShort

                ' Each length repeats the same Blind-versus-other seam test. Changing that rule
                ' means editing all four branches here, plus the matching branches under
                ' FlaredElbow and both PleatedLS armhole groups.
                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        ' Only the Blind seam value gets the flared body; every other seam value
                        ' lands in Case Else and draws the set-in body.
                        Select Case udtStyle.SleeveSeam
                            Case modEnumerations.enumSeam.Blind
                                sBlockName = "FlaredSleeveShort"
                                ' PlaceDrawingSymbolBP receives only the block name and the point,
                                ' so all of the selection logic lives in this routine.
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                            Case Else
                                sBlockName = "SetInShort"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                        End Select

                    Case modEnumerations.enumLen.Elbow
                        Select Case udtStyle.SleeveSeam
                            Case modEnumerations.enumSeam.Blind
                                sBlockName = "FlaredSleeveElbow"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                            Case Else
                                sBlockName = "SetInElbow"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                        End Select

                    Case modEnumerations.enumLen.Med
                        Select Case udtStyle.SleeveSeam
                            Case modEnumerations.enumSeam.Blind
                                sBlockName = "FlaredSleeveMed"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                            Case Else
                                sBlockName = "SetInMed"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                        End Select

                    Case modEnumerations.enumLen.Long
                        Select Case udtStyle.SleeveSeam
                            Case modEnumerations.enumSeam.Blind
                                sBlockName = "FlaredSleeveLong"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                            Case Else
                                sBlockName = "SetInLong"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                        End Select

                End Select
            ' PuffBishop uses the Bell blocks, and unlike the flared styles its body ignores the
            ' seam setting.
            Case modEnumerations.enumSleeve.PuffBishop

                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "BellShort"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "BellElbow"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med

                        sBlockName = "BellMed"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        sBlockName = "BellLong"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                End Select
            ' BishopLS has its own Bishop block for each length. Like PuffBishop, it is skipped by
            ' the liner pass below.
            Case modEnumerations.enumSleeve.BishopLS

                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "BishopShort"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "BishopElbow"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med

                        sBlockName = "BishopMed"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        sBlockName = "BishopLong"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)


                End Select
            ' Uses the same length and seam mapping as FlaredShort, so both styles draw the same
            ' body for the same length and seam.
            Case modEnumerations.enumSleeve.FlaredElbow

                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        Select Case udtStyle.SleeveSeam
                            Case modEnumerations.enumSeam.Blind
                                sBlockName = "FlaredSleeveShort"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                            Case Else
                                sBlockName = "SetInShort"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                        End Select

                    Case modEnumerations.enumLen.Elbow
                        Select Case udtStyle.SleeveSeam
                            Case modEnumerations.enumSeam.Blind
                                sBlockName = "FlaredSleeveElbow"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                            Case Else
                                sBlockName = "SetInElbow"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                        End Select

                    Case modEnumerations.enumLen.Med
                        Select Case udtStyle.SleeveSeam
                            Case modEnumerations.enumSeam.Blind
                                sBlockName = "FlaredSleeveMed"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                            Case Else
                                sBlockName = "SetInMed"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                        End Select

                    Case modEnumerations.enumLen.Long
                        Select Case udtStyle.SleeveSeam
                            Case modEnumerations.enumSeam.Blind
                                sBlockName = "FlaredSleeveLong"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                            Case Else
                                sBlockName = "SetInLong"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                        End Select

                End Select

            ' Both cap styles draw a single block whatever the length option is. Both are also
            ' excluded from the liner pass, so only the gathers and cuff passes can add to them.
            Case modEnumerations.enumSleeve.ShortCapSleeve

                sBlockName = "ShortCap"

                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)


            ' Like ShortCap, Cap is placed regardless of intStyle, so an out-of-range length still
            ' yields a body symbol here.
            Case modEnumerations.enumSleeve.CapLS

                sBlockName = "Cap"

                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

            ' SetInLS ignores the seam setting and always uses the SetIn block for the chosen
            ' length.
            Case modEnumerations.enumSleeve.SetInLS

                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "SetInShort"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "SetInElbow"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med
                        sBlockName = "SetInMed"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        sBlockName = "SetInLong"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                End Select

            ' Pleated sleeves place two blocks. The first is a base body chosen by length and
            ' seam, as for the flared styles. The second is a pleat overlay chosen by armhole type
            ' and length.
            Case modEnumerations.enumSleeve.PleatedLS

                ' ArmholeType decides the pleat family. Sloper gives the ClassicPleated overlays,
                ' and Vent and Casual share the CasualPleated ones. Any other armhole value draws
                ' neither the base body nor the overlay.
                Select Case udtStyle.ArmholeType


                    Case modEnumerations.enumPattern.Sloper  'PLEATED LS

                        ' Inside each armhole branch, one length value picks both the base body
                        ' and the overlay, so the two blocks always share a length.
                        Select Case (intStyle)

                            Case modEnumerations.enumLen.Short
                                Select Case udtStyle.SleeveSeam
                                    Case modEnumerations.enumSeam.Blind
                                        sBlockName = "FlaredSleeveShort"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                    Case Else
                                        sBlockName = "SetInShort"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                End Select

                                ' Set after the seam switch, so the overlay always follows the
                                ' base body in placement order, whichever base block was chosen.
                                sBlockName = "ClassicPleatedShort"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                            Case modEnumerations.enumLen.Elbow
                                Select Case udtStyle.SleeveSeam
                                    Case modEnumerations.enumSeam.Blind
                                        sBlockName = "FlaredSleeveElbow"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                    Case Else
                                        sBlockName = "SetInElbow"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                End Select

                                sBlockName = "ClassicPleatedElbow"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)


                            Case modEnumerations.enumLen.Med
                                Select Case udtStyle.SleeveSeam
                                    Case modEnumerations.enumSeam.Blind
                                        sBlockName = "FlaredMed"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                    Case Else
                                        sBlockName = "SetInMed"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                End Select

                                sBlockName = "ClassicPleatedMed"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                            Case modEnumerations.enumLen.Long
                                Select Case udtStyle.SleeveSeam
                                    Case modEnumerations.enumSeam.Blind
                                        sBlockName = "FlaredSleeveLong"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                    Case Else
                                        sBlockName = "SetInLong"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                End Select

                                sBlockName = "ClassicPleatedLong"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                        End Select

                    ' Both armhole values share this branch, so Vent and Casual drawings come out
                    ' identical in the body pass.
                    Case modEnumerations.enumPattern.Vent, modEnumerations.enumPattern.Casual  'PLEATED LS - CASUAL

                        Select Case (intStyle)

                            Case modEnumerations.enumLen.Short
                                Select Case udtStyle.SleeveSeam
                                    Case modEnumerations.enumSeam.Blind
                                        sBlockName = "FlaredSleeveShort"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                    Case Else
                                        sBlockName = "SetInShort"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                End Select

                                ' Pairs with whichever short base body was placed just above. The
                                ' Casual overlays mirror the Classic ones length for length.
                                sBlockName = "CasualPleatedShort"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                            Case modEnumerations.enumLen.Elbow
                                Select Case udtStyle.SleeveSeam
                                    Case modEnumerations.enumSeam.Blind
                                        sBlockName = "FlaredSleeveElbow"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                    Case Else
                                        sBlockName = "SetInElbow"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                End Select

                                sBlockName = "CasualPleatedElbow"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                            Case modEnumerations.enumLen.Med
                                Select Case udtStyle.SleeveSeam
                                    Case modEnumerations.enumSeam.Blind
                                        sBlockName = "FlaredMed"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                    Case Else
                                        sBlockName = "SetInMed"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                End Select

                                sBlockName = "CasualPleatedMed"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                            Case modEnumerations.enumLen.Long
                                Select Case udtStyle.SleeveSeam
                                    Case modEnumerations.enumSeam.Blind
                                        sBlockName = "FlaredSleeveLong"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                    Case Else
                                        sBlockName = "SetInLong"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                End Select

                                sBlockName = "CasualPleatedLong"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                        End Select

                End Select

            ' TShirt draws the SetIn body for its length here. Its hem finish is chosen separately
            ' in the liner pass.
            Case modEnumerations.enumSleeve.TShirt

                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "SetInShort"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "SetInElbow"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med
                        sBlockName = "SetInMed"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        sBlockName = "SetInLong"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                End Select

            ' ShirtLS maps exactly like SetInLS and TShirt in this pass.
            Case modEnumerations.enumSleeve.ShirtLS

                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "SetInShort"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "SetInElbow"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med
                        sBlockName = "SetInMed"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        sBlockName = "SetInLong"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                End Select

            ' The raglan styles use SetIn blocks for the three shorter lengths and check the seam
            ' only at Long, where a Blind seam switches to FlaredSleeveLong.
            Case modEnumerations.enumSleeve.RaglanLS

                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "SetInShort"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "SetInElbow"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med
                        sBlockName = "SetInMed"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        ' Example: RaglanLS at Long with a Blind seam places FlaredSleeveLong,
                        ' while the same sleeve at Med with a Blind seam still places SetInMed.
                        Select Case udtStyle.SleeveSeam

                            Case modEnumerations.enumSeam.Blind
                                sBlockName = "FlaredSleeveLong"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                            Case Else
                                sBlockName = "SetInLong"

                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                        End Select

                End Select

            ' Raglan3QSL repeats the RaglanLS mapping case for case.
            Case modEnumerations.enumSleeve.Raglan3QSL

                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "SetInShort"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "SetInElbow"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med
                        sBlockName = "SetInMed"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        Select Case udtStyle.SleeveSeam

                            Case modEnumerations.enumSeam.Blind
                                sBlockName = "FlaredSleeveLong"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                            Case Else
                                sBlockName = "SetInLong"

                                Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                        End Select

                End Select
            ' Kimono sleeves have their own block for each length and ignore the seam.
            Case modEnumerations.enumSleeve.KimonoLS

                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "KimonoShort"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "KimonoElbow"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med
                        sBlockName = "KimonoMed"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        sBlockName = "KimonoLong"

                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                End Select

            ' Styles not listed above, such as None, Sleeveless and ShortShirtLS, place no body
            ' symbol, but the later passes still run for them.
            Case Else

        End Select

        ' Liner pass: it runs for any style except None and places at most one finishing block at
        ' the sleeve end.
        If udtStyle.SleeveStyle <> modEnumerations.enumSleeve.None Then   'SHOW LINER OPTION

            ' Switches on the style again, separately from the body pass, so the styles that get a
            ' finish block are set by this list rather than by the body mapping.
            Select Case udtStyle.SleeveStyle

                ' The empty case makes these styles place no liner or hem finish block. Sleeveless
                ' and ShortShirtLS reach here even though the body pass drew nothing for them.
                Case modEnumerations.enumSleeve.ShortCapSleeve, modEnumerations.enumSleeve.CapLS, modEnumerations.enumSleeve.PuffBishop, modEnumerations.enumSleeve.BishopLS, modEnumerations.enumSleeve.Sleeveless, modEnumerations.enumSleeve.ShortShirtLS

                ' The remaining styles decide their finish by checking TShirt first, then the
                ' seam, then the cuff, in that order.
                Case Else

                    ' TShirt is handled before the seam and cuff checks and always gets
                    ' NoCuffLong, whatever intStyle holds. A short TShirt therefore pairs
                    ' SetInShort with NoCuffLong.
                    If udtStyle.SleeveStyle = modEnumerations.enumSleeve.TShirt Then
                        sBlockName = "NoCuffLong"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Else
                        ' A Blind seam skips the finish block entirely, so only the gathers and
                        ' cuff passes can add to the body.
                        If udtStyle.SleeveSeam = modEnumerations.enumSeam.Blind Then
                        Else
                            ' The test is numeric. Any cuff value whose enum number is above None
                            ' takes the SleeveHem blocks, while None, or anything numbered below
                            ' it, takes the NoCuff blocks. The cuff itself is drawn separately in
                            ' the last pass.
                            If udtStyle.SleeveCuff > modEnumerations.enumSleeveCuff.None Then

                                ' Length picks the SleeveHem variant, and an intStyle outside the
                                ' four lengths places nothing.
                                Select Case (intStyle)


                                    Case modEnumerations.enumLen.Short
                                        sBlockName = "SleeveHemShort"


                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                                    Case modEnumerations.enumLen.Elbow
                                        sBlockName = "SleeveHemElbow"


                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                                    Case modEnumerations.enumLen.Med
                                        sBlockName = "SleeveHemMed"


                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                                    Case modEnumerations.enumLen.Long
                                        sBlockName = "SleeveHemLong"


                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                                End Select
                            Else

                                ' An uncuffed end gets the NoCuff block of the matching length.
                                ' For Long, this is the same block TShirt always uses.
                                Select Case (intStyle)

                                    Case modEnumerations.enumLen.Short
                                        sBlockName = "NoCuffShort"


                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                                    Case modEnumerations.enumLen.Elbow
                                        sBlockName = "NoCuffElbow"


                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                                    Case modEnumerations.enumLen.Med
                                        sBlockName = "NoCuffMed"


                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                                    Case modEnumerations.enumLen.Long
                                        sBlockName = "NoCuffLong"


                                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)
                                End Select
                            End If
                        End If
                    End If
            End Select
        End If

        ' Gathers pass: only the Gathers hem shape adds a block, chosen by length. It does not
        ' look at the sleeve style, so it is placed even when the style is None.
        Select Case udtStyle.SleeveHemShape
            Case modEnumerations.enumHemShape.Gathers


                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "GathersShort"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "GathersElbow"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med
                        sBlockName = "GathersMed"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        sBlockName = "GathersLong"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                End Select

        End Select

        ' Cuff pass: it is keyed only on SleeveCuff and length, with no check of the sleeve style,
        ' so a cuff symbol is placed even when no sleeve body was drawn. None and any unlisted
        ' value place nothing. When a cuff block is placed, it is always the last symbol this
        ' routine places.
        Select Case udtStyle.SleeveCuff
            ' Cuffless is grouped with BarrelCuff here and draws the barrel cuff blocks. The liner
            ' pass above sees it only through its numeric comparison with None.
            Case modEnumerations.enumSleeveCuff.BarrelCuff, modEnumerations.enumSleeveCuff.Cuffless

                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "BarrelCuffShort"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "BarrelCuffElbow"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med
                        sBlockName = "BarrelCuffMed"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        sBlockName = "BarrelCuffLong"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                End Select
            ' FrenchCuff and StraightCuff share the FrenchCuff blocks for every length.
            Case modEnumerations.enumSleeveCuff.FrenchCuff, modEnumerations.enumSleeveCuff.StraightCuff


                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "FrenchCuffShort"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "FrenchCuffElbow"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med
                        sBlockName = "FrenchCuffMed"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        sBlockName = "FrenchCuffLong"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                End Select

            ' Band uses BandCuffshort, spelled exactly as the block name, for the short length,
            ' and switches to the KnitCuff family for Elbow, Med and Long.
            Case modEnumerations.enumSleeveCuff.Band


                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "BandCuffshort"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "KnitCuffElbow"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med
                        sBlockName = "KnitCuffMed"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        sBlockName = "KnitCuffLong"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                End Select

            ' WesternCuff has a dedicated block for each length.
            Case modEnumerations.enumSleeveCuff.WesternCuff


                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "WesternCuffShort"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "WesternCuffElbow"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med
                        sBlockName = "WesternCuffMed"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        sBlockName = "WesternCuffLong"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                End Select

            ' RollUpCuff, like WingCuff below, maps one to one onto its own blocks by length.
            Case modEnumerations.enumSleeveCuff.RollUpCuff

                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "RollUpCuffShort"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "RollUpCuffElbow"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med
                        sBlockName = "RollUpCuffMed"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        sBlockName = "RollUpCuffLong"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)


                End Select

            Case modEnumerations.enumSleeveCuff.WingCuff

                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "WingCuffShort"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "WingCuffElbow"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med
                        sBlockName = "WingCuffMed"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        sBlockName = "WingCuffLong"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                End Select

            ' BandCasual draws the same BarrelCuff blocks as BarrelCuff and Cuffless, so these
            ' cuff values look identical in the drawing.
            Case modEnumerations.enumSleeveCuff.BandCasual

                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "BarrelCuffShort"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "BarrelCuffElbow"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med
                        sBlockName = "BarrelCuffMed"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        sBlockName = "BarrelCuffLong"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                End Select

            ' StraightBandCasual is a separate case with the same mapping as BandCasual, so it too
            ' draws the BarrelCuff blocks. Listing both values on one Case line would not change
            ' the output.
            Case modEnumerations.enumSleeveCuff.StraightBandCasual
                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "BarrelCuffShort"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "BarrelCuffElbow"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med
                        sBlockName = "BarrelCuffMed"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        sBlockName = "BarrelCuffLong"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                End Select

            ' Rib has its own RibCuff block for each length, separate from the KnitCuff blocks
            ' used by Band at the longer lengths.
            Case modEnumerations.enumSleeveCuff.Rib

                Select Case (intStyle)
                    Case modEnumerations.enumLen.Short
                        sBlockName = "RibCuffShort"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Elbow
                        sBlockName = "RibCuffElbow"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Med
                        sBlockName = "RibCuffMed"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)

                    Case modEnumerations.enumLen.Long
                        sBlockName = "RibCuffLong"


                        Call modFunctionCalls.PlaceDrawingSymbolBP(sBlockName, pt)


                End Select
        End Select
    End Sub
End Module
