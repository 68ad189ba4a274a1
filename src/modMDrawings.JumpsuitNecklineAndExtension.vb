' Builds a garment's flat drawing by choosing named drawing symbols from the current style and
' settings, then passing each name to PlaceDrawingSymbolBP. The two routines only select symbols;
' they never compute geometry themselves. Both read shared globals: udtStyle, and for extensions
' also udtSetting, giGarmentType and gdSideseam. Neither routine writes to any of those globals,
' so the result depends only on the values set before the call. GetJumpsuitNecklineDrawing places
' at most one neckline or collar symbol and then always the pant crotch, while
' GetNecklineExtensionDrawing sorts the finished length into a leg-height class and stacks base,
' crotch, knee and long extension symbols for the front opening.
Partial Module modMDrawings
#Region "Jumpsuit Drawings"
    ''' <summary>
    ''' CollarStyle picks the path. With csNoStyle the front neckline code FNeckline decides;
    ''' otherwise the collar style decides, so a garment with a collar never gets a plain open
    ''' neckline symbol. At most one neckline or collar symbol is placed before the PantCrotch
    ''' placement, and codes with no matching case add nothing but still reach the crotch.
    ''' </summary>
    Private Sub GetJumpsuitNecklineDrawing()

        Dim sSymbolName As String
        ' Declared once and passed unchanged to every placement in this routine, so each symbol
        ' receives the same point argument.
        Dim gPoint As Point2d

        If udtStyle.CollarStyle = eCollarStyle.csNoStyle Then
            Select Case udtStyle.FNeckline
                Case 1 ' open jewel
                    sSymbolName = "OpenJewel"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case 28 ' open jewel with vee
                    sSymbolName = "OpenJeweledVee"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                ' Code 33 reuses the OpenJewel symbol of code 1, so both codes draw identically
                ' here.
                Case 33 'single knit body
                    sSymbolName = "OpenJewel"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case 2 'scoop
                    sSymbolName = "OpenScoop"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case 3 'vneck
                    sSymbolName = "OpenVNeck"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case 16 'CurvedVee
                    sSymbolName = "OpenCurvedVee"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case 4 'boat
                    sSymbolName = "OpenBoat"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case 17 'VeeBoat
                    sSymbolName = "OpenVeeBoat"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case 6 'square
                    sSymbolName = "OpenSquare"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case 11 'lapel
                    sSymbolName = "OpenLapel"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                ' Shawl necklines branch on ShawlType, and notched shawls branch further on
                ' NotchType. A ShawlType or NotchType outside 1 to 3 leaves the neckline blank.
                Case 12 'shawl
                    Select Case udtStyle.ShawlType
                        Case 1 'basic shawl
                            sSymbolName = "OpenShawl"
                            PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        Case 2 'wing shawl
                            sSymbolName = "OpenWingShawl"
                            PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        Case 3 'notched shawl
                            Select Case udtStyle.NotchType
                                Case 1
                                    sSymbolName = "OpenVNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                                Case 2
                                    sSymbolName = "OpenSquareNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                                Case 3
                                    sSymbolName = "OpenRoundNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                            End Select

                    End Select

                ' Codes 5, 7 to 10 and 13 to 15 are matched only so that they place no neckline
                ' symbol; control still continues to the PantCrotch placement. Codes 13 and 14 get
                ' their own extension symbols in GetNecklineExtensionDrawing.
                Case 5 'sweethart
                Case 7 'blouson
                Case 8 'off shoulder
                Case 9 'portrait
                Case 10 'camisole
                Case 13 'surplice
                Case 14 'Halter
                Case 15 'strapless

            End Select
        Else

            'parse the various collar/lapel types into one of the select cases below based on attribute collar style. 
            Select Case udtStyle.CollarStyle
                ' Fold collars depend on CollarStyleLine: 1 places the same symbol as
                ' csConvertible and 2 the same symbol as csWingTip. Any other line value places
                ' nothing.
                Case eCollarStyle.csFold    'exclude fold fronts foldwide are built on coll line
                    Select Case udtStyle.CollarStyleLine
                        Case 1  'pointed
                            sSymbolName = "FOpenConvertible"
                            PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        Case 2
                            sSymbolName = "FOpenWingTip"
                            PlaceDrawingSymbolBP(sSymbolName, gPoint)

                    End Select
                Case eCollarStyle.csConvertible ' convertible pointed, bold, shaped
                    sSymbolName = "FOpenConvertible"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)

                Case eCollarStyle.csMandarin
                    sSymbolName = "FOpenMandarin"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)

                Case eCollarStyle.csBand
                    sSymbolName = "FOpenBand"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case eCollarStyle.csNehru
                    sSymbolName = "FOpenNehru"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case eCollarStyle.csWingTip
                    sSymbolName = "FOpenWingTip"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case eCollarStyle.csKnitBand
                    sSymbolName = "FOpenKnitBand"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                ' Turtleneck and tab collar are the only collar cases here whose symbol names lack
                ' the FOpen prefix.
                Case eCollarStyle.csTurtleNeck
                    sSymbolName = "BackTurtleNeck"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case eCollarStyle.csTabCollar
                    sSymbolName = "TabCollar"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case eCollarStyle.csFittedHood
                    sSymbolName = "FOpenFittedHood"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                ' A tape-bound yoke is drawn with the ribbing symbol; no separate tape symbol is
                ' chosen.
                Case eCollarStyle.csBoundByTapeYoke
                    sSymbolName = "FOpenRibbing"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case eCollarStyle.csVNeck
                    sSymbolName = "FOpenVNeckCollar"

                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case eCollarStyle.csSailor
                    sSymbolName = "FOpenSailor"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case eCollarStyle.csSailorInset
                    sSymbolName = "FOpenSailorInset"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)

                Case eCollarStyle.csItalian 'shown with lapel lines
                    sSymbolName = "FOpenItalianCollar"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case eCollarStyle.csScoop 'A4
                    sSymbolName = "FOpenScoopCollar"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Case eCollarStyle.csStandFall
                    sSymbolName = "FOpenStandFall"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                ' Lapel collars key only on NotchType 1 to 3. These FOpen lapel names are separate
                ' from the OpenLapel symbol used for collarless FNeckline 11.
                Case eCollarStyle.csLapel
                    Select Case udtStyle.NotchType
                        Case 1  'soar
                            sSymbolName = "FOpenLapel"
                            PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        Case 2  'clover
                            sSymbolName = "FOpenLapelClover"
                            PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        Case 3  'Peaked
                            sSymbolName = "FOpenLapelPeaked"
                            PlaceDrawingSymbolBP(sSymbolName, gPoint)
                    End Select


                ' Mirrors the collarless shawl branch with the same ShawlType and NotchType codes,
                ' but chooses FOpen-prefixed names.
                Case eCollarStyle.csShawl
                    Select Case udtStyle.ShawlType
                        Case 1 'basic shawl
                            sSymbolName = "FOpenShawl"
                            PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        Case 2 'wing shawl
                            sSymbolName = "FOpenWingShawl"
                            PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        Case 3 'notched shawl
                            Select Case udtStyle.NotchType
                                Case 1
                                    sSymbolName = "FOpenVNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                                Case 2
                                    sSymbolName = "FOpenSquareNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                                Case 3
                                    sSymbolName = "FOpenRoundNotchShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, gPoint)
                            End Select
                    End Select

                Case eCollarStyle.csRevere
                    sSymbolName = "FOpenRevere"
                    PlaceDrawingSymbolBP(sSymbolName, gPoint)

                ' These collar styles are recognised but place no collar symbol, so only the pant
                ' crotch is drawn for them. A collar style not listed at all behaves the same way.
                Case eCollarStyle.csCitation
                Case eCollarStyle.csBerthaUShape
                Case eCollarStyle.csBibOutline
                Case eCollarStyle.csSquareShape
                Case eCollarStyle.csCurvedCorners
                Case eCollarStyle.csBolero
                Case eCollarStyle.csWing
                Case eCollarStyle.csTextured
                Case eCollarStyle.csFitNCrumple
                Case eCollarStyle.csTieCollar
                Case eCollarStyle.csTulipPetal
                Case eCollarStyle.csRabbet
                Case eCollarStyle.csSmallScoop
                Case eCollarStyle.csModifiedRabbet
                Case eCollarStyle.csTombstone

            End Select

        End If

        'Pant Crotch begins after jump suit neckline
        'Torso blocks start fomr center front/back @Waist Level  and are extended out to Pant Crotch
        sSymbolName = "PantCrotch"
        ' Placed on every call, after the neckline or collar, even when no neckline symbol was
        ' chosen.
        PlaceDrawingSymbolBP(sSymbolName, gPoint)


    End Sub
#End Region
#Region "Shared Necklines"
#Region "NecklineExtensions"


    ''' <summary>
    ''' Adds extension symbols below the neckline for the front opening, sized by a leg-height
    ''' class. Nothing is placed when HemShape is 6, or for the Peplum style unless its PeplumStyle
    ''' is Peplum_Jacket_Hem. Both checks run before any class or symbol work.
    ''' </summary>
    Private Sub GetNecklineExtensionDrawing()
        'Depending on Extended garment type and knee depth and finished length

        'Neckline Extensions are not shown if necklines follow jumpsuit below the crotch


        ' Always Show upper extension

        If udtStyle.HemShape = 6 Then Exit Sub

        ' VB's And evaluates both sides. The exit happens only when the style name is Peplum and
        ' the peplum style is not the jacket-hem type.
        If udtStyle.StyleName = "Peplum" And Not udtStyle.PeplumStyle = eDressType.Peplum_Jacket_Hem Then Exit Sub

        Dim sSymbolName As String
        Dim gPoint As Point2d
        ' Leg-height class is 0 for jumpsuits, 1 for short, 2 for knee and 3 for long. Classes 0
        ' and 1 both place only the base extension and any crotch piece, because the knee and long
        ' cases below match only 2 and 3.
        Dim lLegHt As Integer
        ' Garment types 5 and 2 get a fixed class whatever their length. Every other type is
        ' classed by comparing FinLength with KneeDepth and with the point halfway between
        ' KneeDepth and gdSideseam.
        Select Case giGarmentType
            Case 5  'jumpsuit
                lLegHt = 0
            Case 2
                lLegHt = 1
            Case Else
                ' gdSideseam - (gdSideseam - KneeDepth) / 2 is the midpoint between knee depth and
                ' side-seam length. Example: gdSideseam 40 and KneeDepth 24 give a midpoint of 32,
                ' so FinLength 35 is class 3, FinLength 28 or exactly 32 is class 2, and FinLength
                ' 20 is class 1.
                If udtSetting.FinLength > gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
                    lLegHt = 3
                ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
                    lLegHt = 2
                Else
                    ' Lengths that are neither past the midpoint nor within the knee range land
                    ' here as short.
                    lLegHt = 1
                End If

        End Select

        ' Surplice and halter necklines take precedence over the closure type; only other
        ' necklines reach the UClosure selection.
        Select Case udtStyle.FNeckline
            Case 13 'surplice
                sSymbolName = "SurpliceExtension"
                PlaceDrawingSymbolBP(sSymbolName, gPoint)
                ' Knee and long pieces stack. Class 2 adds the knee piece, and class 3 adds the
                ' knee piece and then the long piece, so a long garment shows both segments.
                Select Case lLegHt
                    Case 2  'knee
                        sSymbolName = "SurpliceExtensionKnee"
                        PlaceDrawingSymbolBP(sSymbolName, gPoint)
                    Case 3  'long
                        sSymbolName = "SurpliceExtensionKnee"
                        PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        sSymbolName = "SurpliceExtensionLong"
                        PlaceDrawingSymbolBP(sSymbolName, gPoint)
                End Select

            ' Halter reuses the Hid symbols of the hidden closure. Unlike the UClosure 7 path, it
            ' never adds HidCrotchExtension for jumpsuits.
            Case 14 'Halter
                sSymbolName = "HidExtension"
                PlaceDrawingSymbolBP(sSymbolName, gPoint)
                Select Case lLegHt
                    Case 2  'knee
                        sSymbolName = "HidExtensionKnee"
                        PlaceDrawingSymbolBP(sSymbolName, gPoint)
                    Case 3  'long
                        sSymbolName = "HidExtensionKnee"
                        PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        sSymbolName = "HidExtensionLong"
                        PlaceDrawingSymbolBP(sSymbolName, gPoint)
                End Select

            Case Else
                ' UClosure 0, and any value not listed, places no extension at all.
                Select Case udtStyle.UClosure
                    Case 0
                    Case 8  'bp extension
                        sSymbolName = "BpExtension"
                        PlaceDrawingSymbolBP(sSymbolName, gPoint)

                        ' Garment type 5 always has class 0. For it, this crotch piece is the only
                        ' addition and no knee or long pieces follow; other types skip it and may
                        ' get knee or long pieces instead.
                        If giGarmentType = 5 Then
                            sSymbolName = "BpCrotchExtension"
                            PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        End If

                        ' Same stacking as the surplice case: class 2 adds the knee piece, class 3
                        ' adds the knee piece then the long piece.
                        Select Case lLegHt
                            Case 2  'knee
                                sSymbolName = "BpExtensionKnee"
                                PlaceDrawingSymbolBP(sSymbolName, gPoint)
                            Case 3  'long
                                sSymbolName = "BpExtensionKnee"
                                PlaceDrawingSymbolBP(sSymbolName, gPoint)
                                sSymbolName = "BpExtensionLong"
                                PlaceDrawingSymbolBP(sSymbolName, gPoint)

                        End Select

                    ' The Sng, Dbl, Zip and Hid branches repeat the Bp pattern of base, jumpsuit
                    ' crotch and stacked knee/long pieces, each with its own symbol prefix.
                    Case 1  'sng bp

                        sSymbolName = "SngExtension"
                        PlaceDrawingSymbolBP(sSymbolName, gPoint)

                        If giGarmentType = 5 Then
                            sSymbolName = "SngCrotchExtension"
                            PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        End If

                        Select Case lLegHt
                            Case 2  'knee
                                sSymbolName = "SngExtensionKnee"
                                PlaceDrawingSymbolBP(sSymbolName, gPoint)
                            Case 3  'long
                                sSymbolName = "SngExtensionKnee"
                                PlaceDrawingSymbolBP(sSymbolName, gPoint)
                                sSymbolName = "SngExtensionLong"
                                PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        End Select

                    Case 2  'dbl
                        sSymbolName = "DblExtension"
                        PlaceDrawingSymbolBP(sSymbolName, gPoint)

                        If giGarmentType = 5 Then
                            sSymbolName = "DblCrotchExtension"
                            PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        End If
                        Select Case lLegHt
                            Case 2  'knee
                                sSymbolName = "DblExtensionKnee"
                                PlaceDrawingSymbolBP(sSymbolName, gPoint)
                            Case 3  'long
                                sSymbolName = "DblExtensionKnee"
                                PlaceDrawingSymbolBP(sSymbolName, gPoint)
                                sSymbolName = "DblExtensionLong"
                                PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        End Select


                    Case 3  'zip
                        sSymbolName = "ZipExtension"
                        PlaceDrawingSymbolBP(sSymbolName, gPoint)

                        ' The zip crotch piece is also skipped when StyleName is Leotard, so a
                        ' leotard of garment type 5 shows only ZipExtension.
                        If giGarmentType = 5 And udtStyle.StyleName <> "Leotard" Then
                            sSymbolName = "ZipCrotchExtension"
                            PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        End If
                        Select Case lLegHt
                            Case 2  'knee
                                sSymbolName = "ZipExtensionKnee"
                                PlaceDrawingSymbolBP(sSymbolName, gPoint)
                            Case 3  'long
                                sSymbolName = "ZipExtensionKnee"
                                PlaceDrawingSymbolBP(sSymbolName, gPoint)
                                sSymbolName = "ZipExtensionLong"
                                PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        End Select

                    ' UClosure 7 places the same base and knee/long symbols as the halter
                    ' neckline, plus the crotch piece for jumpsuits.
                    Case 7  'hid
                        sSymbolName = "HidExtension"
                        PlaceDrawingSymbolBP(sSymbolName, gPoint)

                        If giGarmentType = 5 Then
                            sSymbolName = "HidCrotchExtension"
                            PlaceDrawingSymbolBP(sSymbolName, gPoint)
                        End If
                        Select Case lLegHt
                            Case 2  'knee
                                sSymbolName = "HidExtensionKnee"
                                PlaceDrawingSymbolBP(sSymbolName, gPoint)
                            Case 3  'long
                                sSymbolName = "HidExtensionKnee"
                                PlaceDrawingSymbolBP(sSymbolName, gPoint)
                                sSymbolName = "HidExtensionLong"
                                PlaceDrawingSymbolBP(sSymbolName, gPoint)

                        End Select

                End Select
        End Select

    End Sub
#End Region


#End Region

End Module
