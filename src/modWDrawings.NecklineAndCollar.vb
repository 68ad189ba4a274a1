' Picks the named drawing symbols for a garment's neckline, collar and extension area. It reads
' shared style state and passes each name, with the single oPoint value, to PlaceDrawingSymbolBP
' in the order the branches choose. Control splits first on whether CollarStyle is 0, then on the
' closure code UClosure, which selects a family of names by prefix, and then on FNeckline or
' CollarStyle for the shape. Many branches place a base shape and then a second piece chosen by
' BNeckline or by the triangle, diamond, keyhole and jeweled-vee neckline codes. A closing switch
' on giGarmentType decides whether GetNecklineExtensionDrawing runs.
Imports DevExpress.Printing
Imports DevExpress.Utils.Drawing.Helpers
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit.Model
Imports cyneRia.modFunctionCalls
Imports cyneRia.modWDrawings
Imports cyneRia.modWPatterns

Partial Module modWDrawings
    ''' <summary>
    ''' Reads udtStyle, udtStyleText, giGarmentType and iLength and never writes them, so they must
    ''' all describe the current style before the call. Its only effects are calls to
    ''' PlaceDrawingSymbolBP and GetNecklineExtensionDrawing. Example: CollarStyle 0, UClosure 1,
    ''' FNeckline 3, BNeckline 1, FDarts 0, giGarmentType 2 and an unlisted StyleName place SngVNeck
    ''' then JewelForVNeck. The FDarts test then skips the extension, because 3 is not 9, 10, 15 or
    ''' 18. Finally the garment switch calls GetNecklineExtensionDrawing once, because UClosure 1 is
    ''' neither 0 nor 12 and CollarStyle is not 33.
    ''' </summary>
    Friend Sub GetNecklineDrawing()

        ' Never assigned anywhere in this method, so every PlaceDrawingSymbolBP call below
        ' receives the same unchanged oPoint. No position is computed per symbol here; a change
        ' that needs different positions for different symbols would have to set this value before
        ' the relevant call.
        Dim oPoint As Point2d
        ' Reused for every placement. Each assignment is consumed by the PlaceDrawingSymbolBP call
        ' on the next line, so the value left after a block only names the last symbol placed,
        ' never the whole set a branch produced.
        Dim sSymbolName As String

        ' A CollarStyle of 0 selects neckline symbols keyed mostly on FNeckline; any other value
        ' goes to the Else branch, which keys on CollarStyle. UClosure 11 and 13 have cases only
        ' in this branch, so when a collar is set those two closures fall to that branch's Case
        ' Else path instead.
        If udtStyle.CollarStyle = 0 Then

            ' UClosure picks the name family. 8 gives Bp names and 12 gives Diagonal pieces. 11
            ' gives VeeFront names, 1 gives Sng, 2 gives Dbl, 3 gives Zip and 7 gives Hid. 13
            ' gives one fixed symbol. Any other value, 0 included, reaches Case Else, which adds
            ' the optional box pleat and then the Back neckline names.
            Select Case udtStyle.UClosure

                ' Under closure 8 only five neckline codes place a Bp symbol, and none of them
                ' adds a BNeckline piece. Every other FNeckline, shawls and V-necks included,
                ' leaves this case with nothing placed. The FDarts and extension checks after the
                ' Select and the garment switch at the end still run.
                Case 8 'Front Closure

                    Select Case udtStyle.FNeckline

                        ' Jewel, Boat, Scoop, Straight and Sabrina each map to one fixed Bp name
                        ' with no second piece. Supporting another neckline under this closure
                        ' means adding a Case with its own symbol name, because no default Case
                        ' Else exists here.
                        Case 1 'Jewel
                            sSymbolName = "BpJewel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 4 'Boat
                            sSymbolName = "BpBoat"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 2 'Scoop
                            sSymbolName = "BpScoop"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 22 'Straight
                            sSymbolName = "BpStraight"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 23 'Sabrina
                            sSymbolName = "BpSabrina"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Code 3 is matched by an empty Case, so a V-neck under closure 8 places
                        ' no neckline symbol at all.
                        Case 3 'V-Neck

                    End Select

                ' Closure 12 places three fixed symbols for every style before anything else and
                ' never reads FNeckline. BNeckline is not consulted either, so JewelForJewel is
                ' always drawn here. Only the fourth, length-dependent Diagonal symbol varies.
                Case 12 'Diagonal Back drawing

                    sSymbolName = "BackJewel"
                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                    sSymbolName = "JewelForJewel"
                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                    ' DiagonalJewel comes third, after both jewel pieces, and the length-specific
                    ' Diagonal symbol chosen below is always the last one placed by this case.
                    sSymbolName = "DiagonalJewel"
                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                    ' The length symbol is chosen by garment group. Codes 3 and 5 read ULength.
                    ' Codes 2 and 4 first check for the exact style name Peplum and otherwise read
                    ' iLength. Any other garment code reads iLength directly.
                    Select Case giGarmentType

                        Case 3, 5 'Dress

                            ' ULength 1 gives Waist, 2, 3 and 5 give Empire, and 4 gives the Short
                            ' symbol. For example, a dress with ULength 3 gets DiagonalEmpire
                            ' after the three fixed pieces. Any other ULength, 0 included, adds no
                            ' length symbol, so only the three fixed pieces appear.
                            Select Case udtStyle.ULength

                                Case 1 'Waist
                                    sSymbolName = "DiagonalWaist"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 2, 3, 5 'Empire
                                    sSymbolName = "DiagonalEmpire"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                ' ULength 4 reuses DiagonalShort, the same symbol that iLength 1
                                ' selects for other garments, so a drop-length dress and a short
                                ' non-dress share one length piece under this closure.
                                Case 4 'Drop
                                    sSymbolName = "DiagonalShort"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            End Select


                        ' Garment codes 2 and 4 share this path. The exact style name Peplum
                        ' overrides the length values entirely, and every other name falls through
                        ' to iLength.
                        Case 2, 4

                            Select Case udtStyle.StyleName

                                ' A Peplum gets DiagonalWaist, the same symbol a dress with
                                ' ULength 1 receives, whatever iLength holds.
                                Case "Peplum"
                                    sSymbolName = "DiagonalWaist"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case Else

                                    ' iLength 1, 2 and 3 give Short, Knee and Long. Any other
                                    ' value places no length symbol but leaves the three fixed
                                    ' pieces already drawn. This method only reads iLength and
                                    ' never changes it.
                                    Select Case iLength

                                        Case 1 'Short
                                            sSymbolName = "DiagonalShort"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        Case 2 'Knee
                                            sSymbolName = "DiagonalKnee"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        Case 3 'Long
                                            sSymbolName = "DiagonalLong"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    End Select

                            End Select

                        ' Garment codes other than 2, 3, 4 and 5 use the same iLength mapping as
                        ' the non-Peplum path above, with no style-name exception.
                        Case Else

                            Select Case iLength

                                Case 1 'Short
                                    sSymbolName = "DiagonalShort"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 2 'Knee
                                    sSymbolName = "DiagonalKnee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 3 'Long
                                    sSymbolName = "DiagonalLong"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            End Select


                    End Select


                ' Closure 11 places one VeeFront symbol, chosen by the same garment and length
                ' grouping as closure 12. Unlike closure 12, it places no fixed base pieces first
                ' and never reads FNeckline or BNeckline.
                Case 11 'Diagonal Front

                    Select Case giGarmentType

                        Case 3, 5 'Dress

                            ' The ULength grouping matches the diagonal case except for value 4,
                            ' which has its own VeeFrontDrop instead of reusing the Short symbol.
                            Select Case udtStyle.ULength

                                Case 1 'Waist
                                    sSymbolName = "VeeFrontWaist"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                ' ULength 2, 3 and 5 share VeeFrontEmpire. For example, a garment
                                ' code 5 with ULength 5 places VeeFrontEmpire and nothing else
                                ' from this case.
                                Case 2, 3, 5 'Empire
                                    sSymbolName = "VeeFrontEmpire"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 4 'Drop
                                    sSymbolName = "VeeFrontDrop"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            End Select

                        ' Peplum again takes the waist symbol directly; other style names under
                        ' garment codes 2 and 4 fall through to iLength.
                        Case 2, 4

                            Select Case udtStyle.StyleName

                                Case "Peplum"
                                    sSymbolName = "VeeFrontWaist"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case Else

                                    ' With iLength outside 1 to 3, closure 11 places no neckline
                                    ' symbol at all, since no base piece precedes the length
                                    ' choice.
                                    Select Case iLength

                                        Case 1 'Short
                                            sSymbolName = "VeeFrontShort"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        Case 2 'Knee
                                            sSymbolName = "VeeFrontKnee"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        Case 3 'Long
                                            sSymbolName = "VeeFrontLong"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    End Select

                            End Select

                        ' Garment codes other than 2, 3, 4 and 5 skip both the ULength and the
                        ' Peplum tests and use iLength alone.
                        Case Else

                            Select Case iLength

                                Case 1 'Short
                                    sSymbolName = "VeeFrontShort"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 2 'Knee
                                    sSymbolName = "VeeFrontKnee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 3 'Long
                                    sSymbolName = "VeeFrontLong"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            End Select

                    End Select

                ' Closure 1 uses Sng names. Most necklines place a front shape and, where a
                ' matching back piece exists, add a JewelFor piece only when BNeckline is exactly
                ' 1. Codes 14, 20 and 21, and any value not listed, place nothing here.
                Case 1

                    Select Case udtStyle.FNeckline

                        ' Code 29 is matched by an empty Case, so under closure 1 it places no
                        ' symbol.
                        Case 29 'Square Jewel

                        ' The jeweled vee draws its own Sng shape but borrows the plain
                        ' JewelForJewel piece, the same back piece used by codes 1, 24 and 25.
                        Case 28 'Jeweled Vee
                            sSymbolName = "SngJeweledVee"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForJewel"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If

                        ' Codes 1, 24 and 25 share one front symbol. Example: FNeckline 24 with
                        ' BNeckline 1 places SngJewel then JewelForJewel; with BNeckline 0 or 2,
                        ' only SngJewel is placed.
                        Case 1, 24, 25 'Jewel, Scoop, Square Neck collar
                            sSymbolName = "SngJewel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForJewel"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If

                        ' Scoop pairs with its own JewelForScoop piece. The test is the same
                        ' equality against 1 used by every Sng case, so BNeckline values above 1
                        ' behave like 0.
                        Case 2 'Scoop
                            sSymbolName = "SngScoop"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForScoop"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If

                        ' V-Neck and the Curved Vee below each have a dedicated back piece,
                        ' JewelForVNeck and JewelForCurvedVee. Changing one symbol does not affect
                        ' the other neckline.
                        Case 3 'V-Neck
                            sSymbolName = "SngVNeck"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForVNeck"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If

                        Case 16 'Curved-Vee
                            sSymbolName = "SngCurvedVee"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForCurvedVee"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If

                        ' Boat, VeeBoat, Funnel, Built-Up, Draped, Straight, Sabrina, Horseshoe
                        ' and Lapel take no BNeckline piece under closure 1, so BNeckline has no
                        ' effect for those necklines.
                        Case 4 'Boat
                            sSymbolName = "SngBoat"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 17 'VeeBoat
                            sSymbolName = "SngVeeBoat"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 5 'Sweetheart
                            sSymbolName = "SngSweetheart"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForSweetheart"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If
                        ' Taj has its own front shape but reuses JewelForSweetheart, so any change
                        ' to that symbol affects both Sweetheart and Taj styles.
                        Case 27 'Taj
                            sSymbolName = "SngTaj"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForSweetheart"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If
                        Case 6 'Square
                            sSymbolName = "SngSquare"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForSquare"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If

                        ' Stepped shares JewelForSquare with Square in the same way Taj shares the
                        ' Sweetheart piece.
                        Case 26 'Stepped
                            sSymbolName = "SngStepped"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForSquare"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If
                        Case 7 'Funnel
                            sSymbolName = "SngFunnel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 15 'Built-Up
                            sSymbolName = "SngBuiltUp"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Draped places DrapedNeck, which has no closure prefix. Closures 2, 3 and
                        ' 7 and the Back block use the same name, so one symbol serves all of
                        ' them.
                        Case 8 'Draped
                            sSymbolName = "DrapedNeck"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 22 'Straight
                            sSymbolName = "SngStraight"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 23 'Sabrina
                            sSymbolName = "SngSabrina"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Diamond, Triangle and Keyhole get BNeckline pieces here. Codes 18, 9 and
                        ' 10 are also among the necklines that trigger GetNecklineExtensionDrawing
                        ' after this Select, unless the style name is on the excluded list.
                        Case 18 'Diamond
                            sSymbolName = "SngDiamond"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForDiamond"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If
                        ' Horseshoe has no back piece in any closure, so only its front shape
                        ' appears.
                        Case 19 'Horseshoe
                            sSymbolName = "SngHorseshoe"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 9 'Triangle
                            sSymbolName = "SngTriangle"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForTriangle"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If
                        ' Keyhole (10) pairs with JewelForKeyhole. It is one of the codes that
                        ' also switch collar styles to their Back shape plus a ForCollar piece in
                        ' the collar branch.
                        Case 10 'Keyhole
                            sSymbolName = "SngKeyhole"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForKeyhole"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If
                        ' Code 11 places one SngLapel symbol. The collar branch reaches the same
                        ' name for CollarStyle 26 with NotchType 1.
                        Case 11 'Lapel or collarless
                            sSymbolName = "SngLapel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Shawl necklines branch on ShawlType 1 to 4 and, for type 3, on NotchType
                        ' 1 to 3. Values outside those ranges place nothing, and no BNeckline
                        ' piece is ever added for shawls.
                        Case 12 'Shawl

                            With udtStyle

                                Select Case .ShawlType
                                    Case 1
                                        sSymbolName = "SngShawl"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 2 ' Wing Shawl
                                        ' Only the exact style name J1105-W gets the shaped wing
                                        ' variant; every other style name uses SngWingShawl.
                                        Select Case .StyleName

                                            Case "J1105-W"
                                                sSymbolName = "SngShapedWingShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                            Case Else
                                                sSymbolName = "SngWingShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        End Select
                                    Case 3 'Notch Shawl
                                        ' NotchType 1, 2 and 3 pick the V, square and round notch
                                        ' symbols. NotchType 0 or anything above 3 leaves a notch
                                        ' shawl with no symbol.
                                        Select Case .NotchType
                                            Case 1
                                                sSymbolName = "SngVNotchShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 2
                                                sSymbolName = "SngSquareNotchShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 3
                                                sSymbolName = "SngRoundNotchShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        End Select
                                    ' Scalloped shawls (ShawlType 4) ignore NotchType and
                                    ' StyleName.
                                    Case 4 'Scalloped
                                        sSymbolName = "SngScallopedShawl"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select
                            End With

                    End Select

                ' Closure 2 follows the closure 1 mapping with Dbl names and the same JewelFor
                ' pieces gated on BNeckline equal to 1. The one choice that differs in kind is the
                ' wing shawl, which has no J1105-W variant here.
                Case 2 'Double-breasted

                    ' The With block only lets the cases read .FNeckline, .BNeckline, .ShawlType
                    ' and .NotchType from udtStyle; it adds no logic of its own.
                    With udtStyle

                        Select Case .FNeckline

                            ' As under closure 1, the jeweled vee borrows JewelForJewel as its
                            ' back piece.
                            Case 28 'Jeweled Vee
                                sSymbolName = "DblJeweledVee"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForJewel"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If

                            ' Example: FNeckline 1 with BNeckline 1 places DblJewel then
                            ' JewelForJewel. The back-piece names are shared by every closure;
                            ' only the front shape changes with the prefix.
                            Case 1, 24, 25 'Jewel, Scoop, Square Neck collar
                                sSymbolName = "DblJewel"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForJewel"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            ' Scoop keeps the JewelForScoop piece; only the front shape changes to
                            ' the Dbl name.
                            Case 2 ' Scoop
                                sSymbolName = "DblScoop"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForScoop"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 3 ' V-Neck
                                sSymbolName = "DblVNeck"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForVNeck"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 16 ' Curved Vee
                                sSymbolName = "DblCurvedVee"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForCurvedVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            ' Boat and VeeBoat have no back piece in any closure, so BNeckline
                            ' does not matter for them here.
                            Case 4 ' Boat
                                sSymbolName = "DblBoat"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 17 'VeeBoat
                                sSymbolName = "DblVeeBoat"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 5 ' Sweetheart
                                sSymbolName = "DblSweetheart"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForSweetheart"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            ' Taj reuses the Sweetheart back piece under this closure too.
                            Case 27 ' Taj
                                sSymbolName = "DblTaj"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForSweetheart"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 6 ' SQUARE
                                sSymbolName = "DblSquare"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForSquare"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            ' Stepped shares JewelForSquare with Square here as in every other
                            ' closure.
                            Case 26 ' Stepped
                                sSymbolName = "DblStepped"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForSquare"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 7 ' Funnel
                                sSymbolName = "DblFunnel"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 15 ' Built-up
                                sSymbolName = "DblBuiltUp"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            ' Draped uses the shared DrapedNeck name rather than a Dbl one.
                            Case 8 ' Draped
                                sSymbolName = "DrapedNeck"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 9 ' Triangle
                                sSymbolName = "DblTriangle"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForTriangle"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 10 ' Keyhole
                                sSymbolName = "DblKeyhole"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForKeyhole"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If

                            ' Straight and Sabrina have only front shapes and ignore BNeckline.
                            Case 22 'Straight
                                sSymbolName = "DblStraight"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 23 'Sabrina
                                sSymbolName = "DblSabrina"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 18 'Diamond
                                sSymbolName = "DblDiamond"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForDiamond"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 19 'Horseshoe
                                sSymbolName = "DblHorseshoe"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 11 ' Lapel
                                sSymbolName = "DblLapel"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            ' Shawl types follow closure 1, except that wing shawls always use
                            ' DblWingShawl whatever the style name.
                            Case 12 'Shawl
                                Select Case .ShawlType
                                    Case 1
                                        sSymbolName = "DblShawl"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 2 ' Wing Shawl
                                        sSymbolName = "DblWingShawl"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 3 'Notch Shawl
                                        ' NotchType outside 1 to 3 places no symbol for a notch
                                        ' shawl.
                                        Select Case .NotchType
                                            Case 1
                                                sSymbolName = "DblVNotchShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 2
                                                sSymbolName = "DblSquareNotchShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 3
                                                sSymbolName = "DblRoundNotchShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        End Select
                                    Case 4 'Scalloped
                                        sSymbolName = "DblScallopedShawl"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select
                        End Select

                    End With

                ' Closure 3 repeats the closure 1 mapping with Zip names and the same BNeckline
                ' pieces, including the J1105-W shaped wing shawl that closures 2 and 7 lack.
                Case 3 ' Zipper style

                    With udtStyle
                        Select Case .FNeckline

                            ' ZipJeweledVee is also the partner that Mandarin, Band, Nehru and
                            ' Sport collars place for a jeweled vee under this closure in the
                            ' collar branch, so that name is used both with and without a collar.
                            Case 28 'Jeweled Vee
                                sSymbolName = "ZipJeweledVee"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForJewel"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If

                            ' Codes 1, 24 and 25 share ZipJewel. The collar branch's fallback
                            ' under closure 3 also places ZipJewel with JewelForJewel, but there
                            ' without checking BNeckline.
                            Case 1, 24, 25 'Jewel, Scoop, Square Neck collar
                                sSymbolName = "ZipJewel"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForJewel"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 2 ' Scoop
                                sSymbolName = "ZipScoop"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForScoop"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 3 ' V-Neck
                                sSymbolName = "ZipVNeck"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForVNeck"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 16 ' Curved Vee
                                sSymbolName = "ZipCurvedVee"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForCurvedVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 4 ' Boat
                                sSymbolName = "ZipBoat"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 17 'VeeBoat
                                sSymbolName = "ZipVeeBoat"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 5 ' Sweetheart
                                sSymbolName = "ZipSweetheart"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForSweetheart"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            ' Taj reuses JewelForSweetheart as in the other closures.
                            Case 27 ' Taj
                                sSymbolName = "ZipTaj"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForSweetheart"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            ' ZipSquare is also the default symbol for a square collar
                            ' (CollarStyle 15) under closure 3 in the collar branch, so this one
                            ' name covers both cases.
                            Case 6 ' SQUARE
                                sSymbolName = "ZipSquare"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForSquare"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 26 ' Stepped
                                sSymbolName = "ZipStepped"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForSquare"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 7 ' Funnel
                                sSymbolName = "ZipFunnel"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 15 ' Built-Up
                                sSymbolName = "ZipBuiltUp"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            ' Draped stays on the shared DrapedNeck name.
                            Case 8 ' Draped
                                sSymbolName = "DrapedNeck"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 9 ' Triangle
                                sSymbolName = "ZipTriangle"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForTriangle"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 10 ' Keyhole
                                sSymbolName = "ZipKeyhole"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForKeyhole"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If

                            ' Straight under closure 3 has no back piece.
                            Case 22 'Straight
                                sSymbolName = "ZipStraight"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 23 'Sabrina
                                sSymbolName = "ZipSabrina"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 18 'Diamond
                                sSymbolName = "ZipDiamond"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForDiamond"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 19 'Horseshoe
                                sSymbolName = "ZipHorseshoe"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 11 ' Lapel
                                sSymbolName = "ZipLapel"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            ' The shawl logic matches closure 1, including the J1105-W test on
                            ' StyleName.
                            Case 12 'Shawl
                                Select Case .ShawlType
                                    Case 1
                                        sSymbolName = "ZipShawl"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 2 ' Wing Shawl
                                        ' Only the exact name J1105-W selects ZipShapedWingShawl.
                                        Select Case .StyleName

                                            Case "J1105-W"
                                                sSymbolName = "ZipShapedWingShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                            Case Else
                                                sSymbolName = "ZipWingShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        End Select
                                    Case 3 'Notch Shawl
                                        ' NotchType outside 1 to 3 leaves the notch shawl without
                                        ' a symbol.
                                        Select Case .NotchType
                                            Case 1
                                                sSymbolName = "ZipVNotchShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 2
                                                sSymbolName = "ZipSquareNotchShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 3
                                                sSymbolName = "ZipRoundNotchShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        End Select
                                    Case 4 'Scalloped
                                        sSymbolName = "ZipScallopedShawl"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select
                        End Select
                    End With

                ' Closure 7 follows the same mapping with Hid names. Like closure 2, its wing
                ' shawl ignores StyleName.
                Case 7 'Hidden Zipper style

                    With udtStyle
                        Select Case .FNeckline

                            ' HidJeweledVee is also the partner that Mandarin, Band, Nehru and
                            ' Sport collars place for a jeweled vee under closure 7 in the collar
                            ' branch.
                            Case 28 'Jeweled Vee
                                sSymbolName = "HidJeweledVee"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForJewel"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If

                            ' Example: FNeckline 25 with BNeckline 1 places HidJewel then
                            ' JewelForJewel.
                            Case 1, 24, 25 'Jewel, Scoop, Square Neck collar
                                sSymbolName = "HidJewel"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForJewel"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 2 ' Scoop
                                sSymbolName = "HidScoop"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForScoop"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 3 ' V-Neck
                                sSymbolName = "HidVNeck"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForVNeck"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 16 ' Curved Vee
                                sSymbolName = "HidCurvedVee"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForCurvedVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 4 ' Boat
                                sSymbolName = "HidBoat"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 17 'VeeBoat
                                sSymbolName = "HidVeeBoat"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 5 ' Sweetheart
                                sSymbolName = "HidSweetheart"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForSweetheart"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            ' Taj reuses the Sweetheart back piece.
                            Case 27 ' Taj
                                sSymbolName = "HidTaj"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForSweetheart"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 6 ' SQUARE
                                sSymbolName = "HidSquare"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForSquare"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 26 ' Stepped
                                sSymbolName = "HidStepped"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForSquare"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            ' Codes 7, 15 and 8 map to HidFunnel, HidBuiltUp and the shared
                            ' DrapedNeck, matching what those codes place under the other
                            ' closures.
                            Case 7
                                sSymbolName = "HidFunnel"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 15
                                sSymbolName = "HidBuiltUp"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 8
                                sSymbolName = "DrapedNeck"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            ' Triangle gets HidTriangle plus JewelForTriangle when BNeckline is 1.
                            Case 9 ' Triangle
                                sSymbolName = "HidTriangle"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForTriangle"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 10 ' Keyhole
                                sSymbolName = "HidKeyhole"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForKeyhole"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If

                            Case 22 'Straight
                                sSymbolName = "HidStraight"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 23 'Sabrina
                                sSymbolName = "HidSabrina"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 18 'Diamond
                                sSymbolName = "HidDiamond"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                If .BNeckline = 1 Then
                                    sSymbolName = "JewelForDiamond"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End If
                            Case 19 'Horseshoe
                                sSymbolName = "HidHorseshoe"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 11 ' Lapel
                                sSymbolName = "HidLapel"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            ' Shawl handling follows closure 2: no style-name variant for wing
                            ' shawls.
                            Case 12 'Shawl

                                Select Case .ShawlType
                                    Case 1
                                        sSymbolName = "HidShawl"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 2 ' Wing Shawl
                                        sSymbolName = "HidWingShawl"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 3 'Notch Shawl
                                        ' NotchType outside 1 to 3 places nothing.
                                        Select Case .NotchType
                                            Case 1
                                                sSymbolName = "HidVNotchShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 2
                                                sSymbolName = "HidSquareNotchShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 3
                                                sSymbolName = "HidRoundNotchShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        End Select
                                    Case 4 'Scalloped
                                        sSymbolName = "HidScallopedShawl"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select
                        End Select

                    End With

                ' Closure 13 ignores FNeckline, BNeckline and every length field and places the
                ' single SurpliceNeck symbol.
                Case 13 'SurpliceNeck
                    sSymbolName = "SurpliceNeck"
                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                ' Any closure not handled above, including 0, reaches this case. The CFBoxPleat
                ' block runs first when that flag is set, and the FNeckline Select after it runs
                ' in every case, so a box-pleat style gets both the pleat symbols and the Back
                ' neckline symbols.
                Case Else

                    ' Only the value True enters the pleat block. Inside it, the pleat length
                    ' symbol is placed before the front-open neckline symbol, and both come before
                    ' the Back symbols chosen further down.
                    If udtStyle.CFBoxPleat = True Then

                        ' Crop Top and Cropped always get the Waist pleat symbol, ignoring garment
                        ' type and iLength.
                        Select Case udtStyle.StyleName

                            Case "Crop Top", "Cropped"
                                sSymbolName = "JewelBoxPleatWaist"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case Else

                                ' Only garment code 3 is singled out here. Code 5, which the
                                ' diagonal and VeeFront cases group with 3, falls to Case Else and
                                ' uses iLength.
                                Select Case giGarmentType

                                    Case 3 'Dress

                                        If udtStyle.ULength = 2 Then
                                            ' iLength 3, 2 and 1 give Long, Knee and Short. Any
                                            ' other value places no pleat symbol, but the
                                            ' front-open and Back symbols still follow.
                                            Select Case iLength
                                                Case 3
                                                    sSymbolName = "JewelBoxPleatLong"
                                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                                Case 2
                                                    sSymbolName = "JewelBoxPleatKnee"
                                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                                Case 1
                                                    sSymbolName = "JewelBoxPleatShort"
                                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            End Select
                                        Else
                                            Select Case iLength
                                                Case 3
                                                    sSymbolName = "JewelBoxPleatLong"
                                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                                Case 2
                                                    sSymbolName = "JewelBoxPleatKnee"
                                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                                Case 1
                                                    sSymbolName = "JewelBoxPleatShort"
                                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            End Select
                                        End If

                                    ' All other garment codes use iLength directly. With iLength
                                    ' outside 1 to 3 the pleat symbol is skipped, but the rest of
                                    ' the pleat block still runs.
                                    Case Else

                                        Select Case iLength

                                            Case 3
                                                sSymbolName = "JewelBoxPleatLong"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 2
                                                sSymbolName = "JewelBoxPleatKnee"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 1
                                                sSymbolName = "JewelBoxPleatShort"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)


                                        End Select

                                End Select

                        End Select

                        If udtStyle.CollarStyle = 0 Then
                            ' FNeckline selects the front-open partner of the pleat. Codes 27 and
                            ' 26 reuse the Sweetheart and Square names, and code 23 uses
                            ' OpenSabrina. Codes 8 to 14 and 18 to 21 get no front-open symbol
                            ' here.
                            Select Case udtStyle.FNeckline
                                ' The jeweled vee takes CfPleatForJeweled here, while the Back
                                ' block below adds BackJeweledVee for the same style.
                                Case 28
                                    sSymbolName = "CfPleatForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                ' Example: FNeckline 1 with CFBoxPleat True, iLength 2 and garment
                                ' code 2 places JewelBoxPleatKnee, then FOpenJewel, then BackJewel
                                ' from the Back block.
                                Case 1, 24, 25 'Jewel, Scoop, Square Neck collar
                                    sSymbolName = "FOpenJewel"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 2 'Scoop
                                    sSymbolName = "FOpenScoop"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 3 'V-Neck
                                    sSymbolName = "FOpenVNeck"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 16 'Curved Vee
                                    sSymbolName = "FOpenCurvedVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 4 'Boat
                                    sSymbolName = "FOpenBoat"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 17 'VeeBoat
                                    sSymbolName = "FOpenVeeBoat"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 5 'Sweetheart
                                    sSymbolName = "FOpenSweetheart"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                ' Taj and Sweetheart share FOpenSweetheart.
                                Case 27 'Taj
                                    sSymbolName = "FOpenSweetheart"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 6 'SQUARE
                                    sSymbolName = "FOpenSquare"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                ' Stepped shares FOpenSquare with Square.
                                Case 26 ' Stepped
                                    sSymbolName = "FOpenSquare"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 7 'Funnel
                                    sSymbolName = "FOpenFunnel"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 15 'Built-Up
                                    sSymbolName = "FOpenBuiltUp"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 22 'Straight
                                    sSymbolName = "FOpenStraight"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                ' Sabrina's front-open symbol is OpenSabrina, spelled without the
                                ' leading F.
                                Case 23 'Sabrina
                                    sSymbolName = "OpenSabrina"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            End Select

                        Else

                            ' CollarStyle chooses an FOpen collar symbol. It mirrors the collar
                            ' branch's pleat path further down, except for jeweled-vee handling,
                            ' the turtleneck (BackTurtleNeck here) and the wrapped tie collar
                            ' (FOpenWrappedTieCollar here).
                            Select Case udtStyle.CollarStyle

                                Case 1 ' Convertible

                                    ' CollarStyleLine 1 to 3 pick convertible, wing tip and
                                    ' scalloped front-open shapes; any other line places nothing
                                    ' for CollarStyle 1.
                                    Select Case udtStyle.CollarStyleLine

                                        Case 1
                                            sSymbolName = "FOpenConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "FOpenWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "FOpenScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select

                                Case 2 'Convertible
                                    sSymbolName = "FOpenConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 3 'Dress Shirt
                                    sSymbolName = "FOpenDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 4 'Mandarin
                                    sSymbolName = "FOpenMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 5 'Band
                                    sSymbolName = "FOpenBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 6 'Nehru
                                    sSymbolName = "FOpenNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 37 'Sport
                                    sSymbolName = "FOpenSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 7 'Wing Tip
                                    sSymbolName = "FOpenWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 8 'Knit Band
                                    sSymbolName = "FOpenKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                ' The turtleneck uses the BackTurtleNeck name on this path instead
                                ' of an FOpen one.
                                Case 9 'TurtleNeck
                                    sSymbolName = "BackTurtleNeck"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 10 'TieCollar
                                    sSymbolName = "FOpenTieCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 32 'Wrapped TieCollar
                                    sSymbolName = "FOpenWrappedTieCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 11 'TabCollar
                                    sSymbolName = "TabCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 12 'Ruffle
                                    sSymbolName = "FOpenRuffle"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 13 'Flat
                                    sSymbolName = "FOpenFlat"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 14 'Peter-Pan
                                    sSymbolName = "FOpenPeterPan"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 15 'Square
                                    sSymbolName = "FOpenSquareCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 16 'FittedHood
                                    sSymbolName = "FOpenFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 17 'Hood
                                    sSymbolName = "FOpenHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                ' Ribbing depends on FNeckline: 1 gives BackJewelRibbing, 3 and 16
                                ' give BackVNeckRibbing, and every other neckline gives
                                ' FOpenRibbing.
                                Case 29 'Ribbing
                                    Select Case udtStyle.FNeckline

                                        Case 1 'Jewel
                                            sSymbolName = "BackJewelRibbing"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        Case 3, 16 'V-Neck
                                            sSymbolName = "BackVNeckRibbing"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        Case Else


                                            sSymbolName = "FOpenRibbing"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)


                                    End Select

                                Case 18 'V-Neck
                                    sSymbolName = "FOpenVNeckCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 19 'Sailor
                                    sSymbolName = "FOpenSailor"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 20 'Sailor
                                    sSymbolName = "FOpenSailorInset"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 21 'Italian
                                    sSymbolName = "FOpenItalianCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                ' Flounce gives the jewel variant only for FNeckline 1 and the
                                ' plain FOpenFlounce for all other necklines.
                                Case 22 'Flounce
                                    Select Case udtStyle.FNeckline

                                        Case 1
                                            sSymbolName = "FOpenJewelFlounce"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                            ' Exit Select leaves only this inner FNeckline Select.
                                            ' Visual Basic cases never fall through, so the Case
                                            ' Else below would not run in any event.
                                            Exit Select

                                        Case Else

                                            sSymbolName = "FOpenFlounce"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)


                                    End Select

                                Case 23 'Bell
                                    sSymbolName = "FOpenBell"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 24 'Scoop
                                    sSymbolName = "FOpenScoopCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 25 'SquareNeck
                                    sSymbolName = "FOpenSquareNeckCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 30 'Darted
                                    sSymbolName = "FOpenDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 40 'Flared
                                    sSymbolName = "FOpenFlared"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 33 'TriangleDrape
                                    sSymbolName = "TriangleDrape"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 34 'Mock Flat
                                    sSymbolName = "FOpenMockFlat"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 35 'Gathered
                                    sSymbolName = "FOpenGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 36 'StandFall
                                    sSymbolName = "FOpenStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            End Select
                        End If
                    End If

                    'This is for other types of standard neckline drawings
                    Select Case udtStyle.FNeckline

                        ' This Select runs for every closure that reached Case Else, with or
                        ' without the pleat. It uses Back names and the same BNeckline-gated
                        ' JewelFor pieces as the front closures, so every closure shares the
                        ' back-piece rules.
                        Case 28 'Jeweled Vee
                            sSymbolName = "BackJeweledVee"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForJewel"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If

                        ' Code 33 joins 1, 24 and 25 only in this Back block. The front closures
                        ' have no case for 33, so under closures 1, 2, 3 and 7 it places nothing.
                        Case 1, 24, 25, 33 'Jewel, Scoop, Square Neck collar
                            sSymbolName = "BackJewel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForJewel"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If

                        ' Example: UClosure 0, FNeckline 2 and BNeckline 1 with no pleat place
                        ' BackScoop then JewelForScoop.
                        Case 2 'Scoop
                            sSymbolName = "BackScoop"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForScoop"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If

                        Case 3 ' V-Neck
                            sSymbolName = "BackVNeck"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForVNeck"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If

                        Case 16 ' Curved Vee
                            sSymbolName = "BackCurvedVee"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForCurvedVee"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If

                        Case 4 ' Boat
                            sSymbolName = "BackBoat"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 17 'VeeBoat
                            sSymbolName = "BackVeeBoat"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 5 ' Sweetheart
                            sSymbolName = "BackSweetheart"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForSweetheart"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If
                        ' Taj reuses the Sweetheart back piece as elsewhere.
                        Case 27 ' Taj
                            sSymbolName = "BackTaj"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForSweetheart"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If
                        Case 6 ' SQUARE
                            sSymbolName = "BackSquare"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForSquare"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If
                        ' Stepped reuses JewelForSquare.
                        Case 26 ' Stepped
                            sSymbolName = "BackStepped"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForSquare"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If
                        Case 7 ' Funnel
                            sSymbolName = "BackFunnel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 15 ' BuiltUP
                            sSymbolName = "BackBuiltUp"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        ' Draped stays on the shared DrapedNeck name in the Back block too.
                        Case 8 ' Draped
                            sSymbolName = "DrapedNeck"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 9 ' Triangle
                            sSymbolName = "BackTriangle"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForTriangle"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If
                        Case 10 ' Keyhole
                            sSymbolName = "BackKeyhole"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForKeyhole"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If
                        Case 22 'Straight
                            sSymbolName = "BackStraight"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 23 'Sabrina
                            sSymbolName = "BackSabrina"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Diamond adds JewelForDiamond only when BNeckline is 1; the extension
                        ' check after this Select also fires for code 18 unless the style name is
                        ' excluded.
                        Case 18 'Diamond
                            sSymbolName = "BackDiamond"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            If udtStyle.BNeckline = 1 Then
                                sSymbolName = "JewelForDiamond"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End If

                        Case 19 'Horseshoe
                            sSymbolName = "BackHorseshoe"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Cowl (20), PleatedCowl (21) and WrapNeck (14) are handled only in this
                        ' block. Under closures 1, 2, 3 and 7 those codes place nothing.
                        ' PleatedCowl and WrapNeck carry no Back prefix.
                        Case 20 'Cowl
                            sSymbolName = "BackCowl"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 21 'PleatedCowl
                            sSymbolName = "PleatedCowl"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 11 ' Lapel
                            sSymbolName = "BackLapel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' ShawlType and NotchType follow the front closures; wing shawls here have
                        ' no style-name variant.
                        Case 12 'Shawl
                            Select Case udtStyle.ShawlType
                                Case 1 'Shawl
                                    sSymbolName = "BackShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 2 ' Wing Shawl
                                    sSymbolName = "BackWingShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 3 'Notch Shawl

                                    ' NotchType outside 1 to 3 places nothing.
                                    Select Case udtStyle.NotchType
                                        Case 1
                                            sSymbolName = "BackVNotchShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "BackSquareNotchShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "BackRoundNotchShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                Case 4 'Scalloped
                                    sSymbolName = "BackScallopedShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' WrapNeck ignores BNeckline and places one symbol.
                        Case 14 'WrapNeck
                            sSymbolName = "WrapNeck"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                    End Select

            End Select


            ' After any closure case in the no-collar branch, an FDarts of 7 always calls
            ' GetNecklineExtensionDrawing. Otherwise only necklines 9, 10, 15 and 18 make the
            ' call, and only when StyleName is not one of the five names listed below. Example:
            ' FDarts 0, FNeckline 10 and an unlisted style name call it; the same values with Crop
            ' Top do not.
            If udtStyle.FDarts = 7 Then
                GetNecklineExtensionDrawing()

            Else
                Select Case udtStyle.FNeckline
                    Case 9, 10, 15, 18
                        Select Case udtStyle.StyleName
                            ' The empty Case is the exclusion list: these exact names skip the
                            ' call, and every other name reaches Case Else and makes it.
                            Case "Classic Vest", "Pinafore Vest", "Crop Top", "Cropped", "Tie Front"
                            Case Else
                                ' The closing garment switch can call GetNecklineExtensionDrawing
                                ' again for the same style. For example, garment code 7 with
                                ' UClosure 1 and FNeckline 9 reaches this call and then the jacket
                                ' rule at the end, so the routine runs twice in one pass.
                                GetNecklineExtensionDrawing()
                        End Select


                End Select
            End If

        Else 'collarstyle is not 0 (actual collar)

            ' With a collar set, UClosure picks the family for the collar symbols. 12 gives Dia, 1
            ' gives Sng, 8 gives Bp, 2 gives Dbl, 3 gives Zip and 7 gives Hid. Every other value,
            ' 11 and 13 included, takes the Case Else pleat or Back path. FNeckline matters only
            ' where a collar case tests it.
            Select Case udtStyle.UClosure

                ' Under a collar, the diagonal closure places no fixed jewel pieces. The length
                ' symbol comes first and the Dia collar symbol second.
                Case 12 'Diagonal Back drawing

                    ' Only garment codes 3 and 5 are split out. There is no Peplum exception here,
                    ' so codes 2 and 4 use iLength like every other code.
                    Select Case giGarmentType

                        Case 3, 5 'Dress

                            ' ULength 1 gives Waist, 2, 3 and 5 give Empire, and 4 gives Short.
                            ' Other values place no length symbol but the collar symbol still
                            ' follows.
                            Select Case udtStyle.ULength

                                Case 1 'Waist
                                    sSymbolName = "DiagonalWaist"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 2, 3, 5 'Empire
                                    sSymbolName = "DiagonalEmpire"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 4 'Drop
                                    sSymbolName = "DiagonalShort"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            End Select

                        Case Else

                            ' iLength 1, 2 and 3 give Short, Knee and Long; other values skip the
                            ' length symbol only.
                            Select Case iLength

                                Case 1 'Short
                                    sSymbolName = "DiagonalShort"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 2 'Knee
                                    sSymbolName = "DiagonalKnee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 3 'Long
                                    sSymbolName = "DiagonalLong"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            End Select

                    End Select

                    ' CollarStyle chooses a Dia collar symbol, and FNeckline is never read in this
                    ' case. Collar codes without a Dia symbol, such as 9, 10, 18, 29 and 37, fall
                    ' to Case Else.
                    Select Case udtStyle.CollarStyle

                        Case 1 ' Convertible

                            ' CollarStyleLine 1 to 3 pick DiaConvertible, DiaWingTip or
                            ' DiaScalloped; any other line leaves CollarStyle 1 with only the
                            ' length symbol.
                            Select Case udtStyle.CollarStyleLine

                                Case 1
                                    sSymbolName = "DiaConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 2
                                    sSymbolName = "DiaWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 3
                                    sSymbolName = "DiaScalloped"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 2 'Convertible
                            sSymbolName = "DiaConvertible"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 3 'Dress Shirt
                            sSymbolName = "DiaDressShirt"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 4 'Mandarin
                            sSymbolName = "DiaMandarin"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 5 'Band
                            sSymbolName = "DiaBand"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 6 'Nehru
                            sSymbolName = "DiaNehru"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        ' CollarStyle 7 gives DiaWingTip, the same symbol CollarStyle 1 selects on
                        ' CollarStyleLine 2.
                        Case 7 'Wing Tip
                            sSymbolName = "DiaWingTip"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 8 'Knit Band
                            sSymbolName = "DiaKnitBand"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 12 'Ruffle
                            sSymbolName = "DiaRuffle"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 13 'Flat
                            sSymbolName = "DiaFlat"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 14 'Peter-Pan
                            sSymbolName = "DiaPeterPan"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 15 'Square
                            sSymbolName = "DiaSquare"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 16 'FittedHood
                            sSymbolName = "DiaFittedHood"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' CollarStyle 17 maps to DiaDrapedHood here; the other collar paths use
                        ' Hood names for this code.
                        Case 17 'Hood
                            sSymbolName = "DiaDrapedHood"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Flounce has a single Dia symbol here; the jeweled-vee and jewel-flounce
                        ' choices of the other closures are not made for closure 12.
                        Case 22 'Flounce
                            sSymbolName = "DiaFlounce"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 30 'Darted
                            sSymbolName = "DiaDarted"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 40 'Flared
                            sSymbolName = "DiaFlared"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 35 'Gathered
                            sSymbolName = "DiaGathered"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 36 'StandFall
                            sSymbolName = "DiaStandFall"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Unmatched collar codes get SngJewel plus JewelForJewel, Sng rather than
                        ' Dia names. JewelForJewel is placed regardless of BNeckline, unlike the
                        ' neckline cases.
                        Case Else
                            sSymbolName = "SngJewel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            sSymbolName = "JewelForJewel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                    End Select

                ' Closure 1 with a collar. Most collar codes have four FNeckline paths. 28 draws a
                ' jeweled-vee collar and a partner piece. 9, 18 and 10 draw the collar's Back
                ' symbol and a Sng ForCollar piece. Any other neckline draws the Sng collar alone.
                ' BNeckline is not read anywhere in this branch.
                Case 1
                    Select Case udtStyle.CollarStyle

                        Case 1 ' Convertible
                            Select Case udtStyle.FNeckline '1 is jewel
                                Case 28 'Jeweled Vee
                                    ' CollarStyleLine 1 and 2 both give ShirtJeweledVee and 3
                                    ' gives the scalloped version. Any other line skips this
                                    ' symbol, but SngForJeweled below is still placed.
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "ScallopedJeweledVee"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                    sSymbolName = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                ' Triangle, diamond and keyhole necklines swap the Sng collar for
                                ' its Back version by CollarStyleLine. They then always add the
                                ' matching ForCollar piece, even when the line value matched
                                ' nothing.
                                Case 9 ' Triangle
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "BackConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "BackWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                    sSymbolName = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                ' Example: CollarStyle 1, FNeckline 18 and CollarStyleLine 2 place
                                ' BackWingTip then SngDiamondForCollar.
                                Case 18 ' Diamond
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "BackConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "BackWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                    sSymbolName = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10 ' Keyhole
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "BackConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "BackWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                    sSymbolName = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                ' Other necklines draw the Sng collar chosen by CollarStyleLine; a
                                ' line outside 1 to 3 leaves this collar with no symbol.
                                Case Else
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "SngConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "SngWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "SngScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                            End Select

                        ' CollarStyle 2 follows the same four paths as CollarStyle 1 but ignores
                        ' CollarStyleLine and always uses the convertible shapes.
                        Case 2 'Convertible
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "ShirtJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Dress shirt collars have no jeweled-vee path, so FNeckline 28 falls to
                        ' Case Else and places SngDressShirt alone.
                        Case 3 'Dress Shirt
                            Select Case udtStyle.FNeckline
                                Case 9
                                    sSymbolName = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Mandarin adds a jeweled-vee path in addition to the triangle, diamond
                        ' and keyhole ones.
                        Case 4 'Mandarin
                            Select Case udtStyle.FNeckline
                                Case 9
                                    sSymbolName = "BackMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                ' Mandarin's jeweled-vee path pairs MandarinJeweledVee with
                                ' SngJeweledVee, the neckline shape, whereas Convertible and Wing
                                ' Tip pair with SngForJeweled.
                                Case 28 'Jeweled Vee
                                    sSymbolName = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 5 'Band
                            Select Case udtStyle.FNeckline
                                Case 9
                                    sSymbolName = "BackBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                ' Band uses MandarinJeweledVee for its jeweled-vee path, the same
                                ' front name as Mandarin. The Dbl, Zip, Hid and Back paths use
                                ' BandJeweledVee for Band instead.
                                Case 28 'Jeweled Vee
                                    sSymbolName = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 6 'Nehru
                            Select Case udtStyle.FNeckline
                                Case 9
                                    sSymbolName = "BackNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                ' Nehru pairs NehruJeweledVee with SngJeweledVee, the same partner
                                ' Mandarin and Band use.
                                Case 28 'Jeweled Vee
                                    sSymbolName = "NehruJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Sport pairs SportJeweledVee with SngJeweledVee; its other necklines use
                        ' BackSport or SngSport.
                        Case 37 'Sport
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "SportJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9 ' Triangle
                                    sSymbolName = "BackSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18 ' Diamond
                                    sSymbolName = "BackSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10 ' Keyhole
                                    sSymbolName = "BackSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Wing Tip (7) has its own WingTipJeweledVee with SngForJeweled. Its other
                        ' paths reuse BackWingTip and SngWingTip, the names CollarStyle 1 reaches
                        ' on CollarStyleLine 2.
                        Case 7 'Wing Tip
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "WingTipJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9 ' Triangle
                                    sSymbolName = "BackWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18 ' Diamond
                                    sSymbolName = "BackWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10 ' Keyhole
                                    sSymbolName = "BackWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Knit Band pairs its jeweled vee with SngForJeweled, unlike the Mandarin
                        ' family, which uses SngJeweledVee.
                        Case 8 'Knit Band
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "KnitBandJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' The turtleneck ignores FNeckline and draws BackTurtleNeck. The Sng, Bp,
                        ' Dbl, Zip, Hid and Back collar paths all use this one name; the pleat
                        ' path uses FOpenBand and the diagonal path falls to its jewel fallback.
                        Case 9 'TurtleNeck
                            sSymbolName = "BackTurtleNeck"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' The tie collar has only a jeweled-vee exception, which draws
                        ' BackTieCollar with SngForJeweled. Triangle, diamond and keyhole
                        ' necklines get the plain SngTieCollar with no ForCollar piece.
                        Case 10 'TieCollar
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "BackTieCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngTieCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select
                        ' The wrapped tie collar has one symbol and no FNeckline variation.
                        Case 32 'Wrapped TieCollar
                            sSymbolName = "SngWrappedTieCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        ' TabCollar carries no prefix and is used unchanged by every collar path
                        ' except the diagonal one, which has no case for code 11, and the Bp one,
                        ' which sends code 11 to its jewel fallback.
                        Case 11 'TabCollar
                            sSymbolName = "TabCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Ruffle, Flat, Peter-Pan and Square collars only special-case FNeckline
                        ' 28. Necklines 9, 10 and 18 get the ordinary Sng collar and no ForCollar
                        ' piece.
                        Case 12 'Ruffle
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "RuffleJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngRuffle"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 13 'Flat
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "FlatJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngFlat"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 14 'Peter-Pan
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "PeterPanJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngPeterPan"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Square collar's default is SngSquareCollar, distinct from the SngSquare
                        ' neckline that closure 1 places without a collar.
                        Case 15 'Square
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "SquareJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngSquareCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select


                        ' Hood collars have the triangle, diamond and keyhole paths but no
                        ' jeweled-vee one, so FNeckline 28 draws SngFittedHood alone.
                        Case 16 'FittedHood
                            Select Case udtStyle.FNeckline
                                Case 9
                                    sSymbolName = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select


                        ' The hood follows the fitted-hood layout with BackHood and SngHood names.
                        Case 17 'Hood
                            Select Case udtStyle.FNeckline
                                Case 9
                                    sSymbolName = "BackHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Ribbing depends on FNeckline. 1 draws BackJewelRibbing, a Back name even
                        ' under closure 1. 3 and 16 draw SngVNeckRibbing. Every other neckline
                        ' draws SngRibbing.
                        Case 29 'Ribbing
                            Select Case udtStyle.FNeckline

                                Case 1 'Jewel
                                    sSymbolName = "BackJewelRibbing"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 3, 16 'V-Neck
                                    sSymbolName = "SngVNeckRibbing"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case Else


                                    sSymbolName = "SngRibbing"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)


                            End Select

                        ' Collar codes 18 to 21 ignore FNeckline and place one symbol each.
                        Case 18 'V-Neck
                            sSymbolName = "SngVNeckCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 19 'Sailor
                            sSymbolName = "SngSailor"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Code 20 uses InsetSailor, a name shared by the Sng, Dbl, Zip, Hid and
                        ' Back paths; the pleat path uses FOpenSailorInset instead.
                        Case 20 'Sailor
                            sSymbolName = "InsetSailor"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 21 'Italian
                            sSymbolName = "SngItalianCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        ' Flounce has three paths. 28 gets FlouncedJeweledVee with SngForJeweled,
                        ' 1 gets SngJewelFlounce, and all others get SngFlounce. The Bp path uses
                        ' BpJewelFlounce for every neckline.
                        Case 22 'Flounce
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "FlouncedJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 1
                                    sSymbolName = "SngJewelFlounce"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngFlounce"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Bell, Scoop and Square Neck collars (23 to 25) ignore FNeckline.
                        Case 23 'Bell
                            sSymbolName = "SngBellCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 24 'Scoop
                            sSymbolName = "SngScoopCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 25 'Square
                            sSymbolName = "SngSquareNeckCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Darted has the full set of four paths: jeweled vee with SngForJeweled,
                        ' then triangle, diamond and keyhole with BackDarted, then the plain
                        ' SngDarted.
                        Case 30 'Darted
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "DartedJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9 ' Triangle
                                    sSymbolName = "BackDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18 ' Diamond
                                    sSymbolName = "BackDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10 ' Keyhole
                                    sSymbolName = "BackDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Flared, TriangleDrape and Mock Flat place one symbol each. TriangleDrape
                        ' carries no prefix and is shared by every path that lists code 33.
                        Case 40 'Flared
                            sSymbolName = "SngFlared"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 33 'TriangleDrape
                            sSymbolName = "TriangleDrape"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 34 'MockFlat
                            sSymbolName = "SngMockFlat"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        ' Gathered follows the Darted layout with its own names.
                        Case 35 'Gathered
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "GatheredJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9 ' Triangle
                                    sSymbolName = "BackGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18 ' Diamond
                                    sSymbolName = "BackGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10 ' Keyhole
                                    sSymbolName = "BackGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Stand Fall follows the same four-path layout as Darted and Gathered.
                        Case 36 'StandFall
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "StandFallJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9 ' Triangle
                                    sSymbolName = "BackStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18 ' Diamond
                                    sSymbolName = "BackStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10 ' Keyhole
                                    sSymbolName = "BackStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "SngStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Collar code 26 picks a lapel by NotchType: 1 gives SngLapel, 2 the
                        ' Clover variant and 3 the Peaked variant. Other values draw nothing. The
                        ' shawl cases also read NotchType, so one field serves both.
                        Case 26 ' Stepped
                            Select Case udtStyle.NotchType
                                Case 1
                                    sSymbolName = "SngLapel"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 2
                                    sSymbolName = "SngLapelClover"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 3
                                    sSymbolName = "SngLapelPeaked"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Collar code 27 repeats the no-collar FNeckline 12 shawl logic, including
                        ' the J1105-W shaped wing variant, but is keyed on CollarStyle instead of
                        ' FNeckline.
                        Case 27 'Shawl
                            Select Case udtStyle.ShawlType
                                Case 1
                                    sSymbolName = "SngShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 2 ' Wing Shawl
                                    Select Case udtStyle.StyleName

                                        Case "J1105-W"
                                            sSymbolName = "SngShapedWingShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        Case Else
                                            sSymbolName = "SngWingShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    End Select
                                Case 3 'Notch Shawl
                                    ' NotchType outside 1 to 3 leaves a notch shawl collar with no
                                    ' symbol.
                                    Select Case udtStyle.NotchType
                                        Case 1
                                            sSymbolName = "SngVNotchShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "SngSquareNotchShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "SngRoundNotchShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                Case 4 'Scalloped
                                    sSymbolName = "SngScallopedShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select
                        ' Collar code 28 places SngRevere with no FNeckline variation.
                        Case 28
                            sSymbolName = "SngRevere"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Collar codes with no case here, such as 31, get SngJewel and
                        ' JewelForJewel. BNeckline is not checked, so the back piece is always
                        ' drawn.
                        Case Else
                            sSymbolName = "SngJewel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            sSymbolName = "JewelForJewel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                    End Select


                'end of solid lines section

                Case 8

                    ' Closure 8 never reads FNeckline for collars. Each collar code maps to one Bp
                    ' name, and CollarStyle 1 picks it by CollarStyleLine. Unlisted codes such as
                    ' 11, 18 to 21, 24 to 28 and 33 get BpJewel plus JewelForJewel.
                    Select Case udtStyle.CollarStyle

                        Case 1 ' Convertible

                            ' CollarStyleLine outside 1 to 3 leaves CollarStyle 1 under closure 8
                            ' with no symbol.
                            Select Case udtStyle.CollarStyleLine

                                Case 1
                                    sSymbolName = "BpConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 2
                                    sSymbolName = "BpWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 3
                                    sSymbolName = "BpScallopedCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 2 'Convertible
                            sSymbolName = "BpConvertible"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 3 'Dress shirt
                            sSymbolName = "BpDressShirt"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 4 'Mandarin
                            sSymbolName = "BpMandarin"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 5 'Band
                            sSymbolName = "BpBand"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 6 'Nehru
                            sSymbolName = "BpNehru"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 37 'Sport
                            sSymbolName = "BpSport"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 7 'Wing Tip
                            sSymbolName = "BpWingTip"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 8 'Knit Band
                            sSymbolName = "BpKnitBand"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        ' The turtleneck uses the shared BackTurtleNeck name here as on the other
                        ' collar paths.
                        Case 9 'Turtleneck
                            sSymbolName = "BackTurtleNeck"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 10 'TieCollar
                            sSymbolName = "BpTieCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 32 'Wrapped TieCollar
                            sSymbolName = "BpWrappedTieCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 12 'Ruffle
                            sSymbolName = "BpRuffle"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 13 'Flat
                            sSymbolName = "BpFlat"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 14 'Peter-Pan
                            sSymbolName = "BpPeterPan"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 15 'Square
                            sSymbolName = "BpSquareCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Flounce always gives BpJewelFlounce, whatever FNeckline holds.
                        Case 22 'Flounce
                            sSymbolName = "BpJewelFlounce"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 16 'FittedHood
                            sSymbolName = "BpFittedHood"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 17 'Hood
                            sSymbolName = "BpHood"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        ' Ribbing always gives BpRibbing; the FNeckline split of the other
                        ' closures is not made under closure 8.
                        Case 29 'Ribbing
                            sSymbolName = "BpRibbing"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 23 'Bell
                            sSymbolName = "BpBellCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 30 'Darted
                            sSymbolName = "BpDarted"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 40 'Flared
                            sSymbolName = "BpFlared"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 34 'Mock Flat
                            sSymbolName = "BpMockFlat"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        ' Codes 35 and 36 place BpGathered and BpStandFall with no neckline
                        ' variation.
                        Case 35
                            sSymbolName = "BpGathered"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 36
                            sSymbolName = "BpStandFall"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)


                        ' The Bp fallback always adds JewelForJewel after BpJewel, with no
                        ' BNeckline test.
                        Case Else
                            sSymbolName = "BpJewel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            sSymbolName = "JewelForJewel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                    End Select


                ' Closure 2 repeats the closure 1 collar layout with Dbl names and DblForJeweled
                ' as the usual jeweled-vee partner. For Mandarin, Band, Nehru and Sport the
                ' partner is DblJewel instead.
                Case 2
                    Select Case udtStyle.CollarStyle

                        Case 1 ' Convertible
                            Select Case udtStyle.FNeckline
                                Case 28
                                    ' CollarStyleLine 1 and 2 share ShirtJeweledVee and 3 gives
                                    ' the scalloped version. DblForJeweled is added whatever the
                                    ' line.
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "ScallopedJeweledVee"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                    sSymbolName = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                ' Triangle, diamond and keyhole necklines use the same Back collar
                                ' names as closure 1 and only change the ForCollar piece to its
                                ' Dbl version.
                                Case 9 ' Triangle
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "BackConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "BackWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                    sSymbolName = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18 ' Diamond
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "BackConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "BackWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                    sSymbolName = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10 ' Keyhole
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "BackConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "BackWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                    sSymbolName = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                ' A CollarStyleLine outside 1 to 3 places no collar symbol for
                                ' CollarStyle 1 under closure 2.
                                Case Else
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "DblConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "DblWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "DblScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                            End Select

                        ' CollarStyle 2 ignores CollarStyleLine and always uses the convertible
                        ' shapes.
                        Case 2 'Convertible
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "ShirtJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Dress shirt again has no jeweled-vee path, so FNeckline 28 places
                        ' DblDressShirt alone.
                        Case 3 'Dress Shirt
                            Select Case udtStyle.FNeckline
                                Case 9
                                    sSymbolName = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Mandarin pairs MandarinJeweledVee with DblJewel for a jeweled vee under
                        ' closure 2.
                        Case 4 'Mandarin
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblJewel"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Band uses BandJeweledVee here, not the MandarinJeweledVee that closure 1
                        ' uses for Band.
                        Case 5 'Band
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "BandJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblJewel"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Nehru pairs NehruJeweledVee with DblJewel.
                        Case 6 ' Nehru
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "NehruJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblJewel"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select


                        ' Sport pairs SportJeweledVee with DblJewel.
                        Case 37 'Sport
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "SportJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblJewel"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Wing Tip pairs WingTipJeweledVee with DblForJeweled.
                        Case 7 'Wing Tip
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "WingTipJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Knit Band pairs KnitBandJeweledVee with DblForJeweled, unlike the
                        ' Mandarin family's DblJewel.
                        Case 8 'Knit Band
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "KnitBandJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 9 'Turtleneck
                            sSymbolName = "BackTurtleNeck"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        ' A tie collar with FNeckline 28 draws BackTieCollar and DblForJeweled;
                        ' every other neckline gets DblTieCollar alone.
                        Case 10 'TieCollar
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "BackTieCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblTieCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select
                        Case 32 'Wrapped TieCollar
                            sSymbolName = "DblWrappedTieCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 11 'TabCollar
                            sSymbolName = "TabCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Ruffle, Flat, Peter-Pan and Square special-case only FNeckline 28 and
                        ' pair it with DblForJeweled.
                        Case 12 'Ruffle
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "RuffleJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblRuffle"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 13 'Flat
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "FlatJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblFlat"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 14 'Peter-Pan
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "PeterPanJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblPeterPan"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 15 'Square
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "SquareJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblSquareCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select


                        ' Hood collars have no jeweled-vee path; FNeckline 28 gets DblFittedHood
                        ' alone.
                        Case 16 'FittedHood
                            Select Case udtStyle.FNeckline
                                Case 9
                                    sSymbolName = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select


                        Case 17 'Hood
                            Select Case udtStyle.FNeckline
                                Case 9
                                    sSymbolName = "BackHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Ribbing under closure 2: 1 gives BackJewelRibbing, 3 and 16 give
                        ' DblVNeckRibbing, and every other neckline gives DblRibbing.
                        Case 29 'Ribbing
                            Select Case udtStyle.FNeckline

                                Case 1 'Jewel
                                    sSymbolName = "BackJewelRibbing"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 3, 16 'V-Neck
                                    sSymbolName = "DblVNeckRibbing"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case Else


                                    sSymbolName = "DblRibbing"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)


                            End Select

                        Case 18 ' V-Neck
                            sSymbolName = "DblVNeckCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 19 'Sailor
                            sSymbolName = "DblSailor"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Code 20 places the shared InsetSailor symbol.
                        Case 20 ' Sailor
                            sSymbolName = "InsetSailor"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 21 'Italian
                            sSymbolName = "DblItalianCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        ' Flounce: 28 gives FlouncedJeweledVee with DblForJeweled, 1 gives
                        ' DblJewelFlounce, and every other neckline gives DblFlounce.
                        Case 22 'Flounce
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "FlouncedJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 1 'Jewel
                                    sSymbolName = "DblJewelFlounce"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblFlounce"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 23 'Bell
                            sSymbolName = "DblBellCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 24 'Scoop
                            sSymbolName = "DblScoopCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 25 'SquareNeck
                            sSymbolName = "DblSquareNeckCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Darted keeps the four-path layout with Dbl ForCollar pieces.
                        Case 30 'Darted
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "DartedJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 40 'Flared
                            sSymbolName = "DblFlared"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 33 'TriangleDrape
                            sSymbolName = "TriangleDrape"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 34 'Mock Flat
                            sSymbolName = "DblMockFlat"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        ' Gathered follows the Darted layout.
                        Case 35 'Gathered
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "GatheredJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select
                        ' Stand Fall follows the Darted layout.
                        Case 36 'StandFall
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "StandFallJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "DblStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' NotchType 1 to 3 choose DblLapel and its Clover and Peaked variants;
                        ' other values draw nothing.
                        Case 26 'Stepped
                            Select Case udtStyle.NotchType
                                Case 1
                                    sSymbolName = "DblLapel"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 2
                                    sSymbolName = "DblLapelClover"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 3
                                    sSymbolName = "DblLapelPeaked"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Wing shawls under closure 2 always use DblWingShawl, with no J1105-W
                        ' test, even in the collar branch.
                        Case 27 'Shawl
                            Select Case udtStyle.ShawlType
                                Case 1
                                    sSymbolName = "DblShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 2 ' Wing Shawl
                                    sSymbolName = "DblWingShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 3 'Notch Shawl
                                    Select Case udtStyle.NotchType
                                        Case 1
                                            sSymbolName = "DblVNotchShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "DblSquareNotchShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "DblRoundNotchShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                Case 4 'Scalloped
                                    sSymbolName = "DblScallopedShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select
                        ' Collar code 28 places DblRevere.
                        Case 28
                            sSymbolName = "DblRevere"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Unlisted collar codes, such as 31, get DblJewel with an unconditional
                        ' JewelForJewel.
                        Case Else
                            sSymbolName = "DblJewel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            sSymbolName = "JewelForJewel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                    End Select

                ' Closure 3 repeats the collar layout with Zip names and ZipForJeweled as the
                ' usual jeweled-vee partner. For Mandarin, Band, Nehru and Sport the partner is
                ' ZipJeweledVee.
                Case 3 'Zipper
                    Select Case udtStyle.CollarStyle

                        Case 1 ' Convertible
                            Select Case udtStyle.FNeckline
                                Case 28
                                    ' CollarStyleLine 1 and 2 share ShirtJeweledVee and 3 gives
                                    ' the scalloped version. ZipForJeweled follows whatever the
                                    ' line.
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "ScallopedJeweledVee"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                    sSymbolName = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                ' Example: CollarStyle 1, FNeckline 9 and CollarStyleLine 1 under
                                ' closure 3 place BackConvertible then ZipTriangleForCollar.
                                Case 9 ' Triangle
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "BackConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "BackWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                    sSymbolName = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18 ' Diamond
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "BackConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "BackWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                    sSymbolName = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10 ' Keyhole
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "BackConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "BackWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                    sSymbolName = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                ' A line outside 1 to 3 places no collar symbol for CollarStyle 1.
                                Case Else
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "ZipConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "ZipWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "ZipScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                            End Select

                        ' CollarStyle 2 always uses the convertible shapes.
                        Case 2 'Convertible
                            Select Case udtStyle.FNeckline
                                Case 28 'Jeweled Vee
                                    sSymbolName = "ShirtJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Dress shirt has no jeweled-vee path under closure 3 either.
                        Case 3 'Dress Shirt
                            Select Case udtStyle.FNeckline
                                Case 9
                                    sSymbolName = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Mandarin pairs MandarinJeweledVee with ZipJeweledVee, the same name
                        ' closure 3 places for a jeweled-vee neckline without a collar.
                        Case 4 ' Mandarin
                            Select Case udtStyle.FNeckline
                                Case 28 'Jeweled Vee
                                    sSymbolName = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Band uses BandJeweledVee with ZipJeweledVee.
                        Case 5 'Band
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "BandJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Nehru pairs NehruJeweledVee with ZipJeweledVee.
                        Case 6 ' Nehru
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "NehruJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select


                        ' Sport pairs SportJeweledVee with ZipJeweledVee.
                        Case 37 'Sport
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "SportJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Wing Tip pairs WingTipJeweledVee with ZipForJeweled.
                        Case 7 'Wing Tip
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "WingTipJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Knit Band pairs KnitBandJeweledVee with ZipForJeweled.
                        Case 8 'Knit Band
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "KnitBandJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' The turtleneck uses the shared BackTurtleNeck name.
                        Case 9 ' Turtleneck
                            sSymbolName = "BackTurtleNeck"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        ' A tie collar with FNeckline 28 gives BackTieCollar and ZipForJeweled;
                        ' every other neckline gives ZipTieCollar.
                        Case 10 'TieCollar
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "BackTieCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipTieCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select
                        Case 32 'Wrapped TieCollar
                            sSymbolName = "ZipWrappedTieCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 11 'TabCollar
                            sSymbolName = "TabCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 12 'Ruffle
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "RuffleJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipRuffle"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 13 'Flat
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "FlatJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipFlat"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 14 'Peter-Pan
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "PeterPanJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipPeterPan"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Square collar's default is ZipSquare, the same name FNeckline 6 places
                        ' under closure 3 without a collar; the other collar paths use
                        ' SquareCollar names here.
                        Case 15 'Square
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "SquareJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipSquare"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Hood collars under closure 3 have no jeweled-vee path.
                        Case 16 'FittedHood
                            Select Case udtStyle.FNeckline
                                Case 9
                                    sSymbolName = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 17 'Hood
                            Select Case udtStyle.FNeckline
                                Case 9
                                    sSymbolName = "BackHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Ribbing: 1 gives BackJewelRibbing, 3 and 16 give ZipVNeckRibbing, and
                        ' every other neckline gives ZipRibbing.
                        Case 29 'Ribbing
                            Select Case udtStyle.FNeckline

                                Case 1 'Jewel
                                    sSymbolName = "BackJewelRibbing"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 3, 16 'V-Neck
                                    sSymbolName = "ZipVNeckRibbing"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case Else


                                    sSymbolName = "ZipRibbing"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)


                            End Select

                        Case 18 'V-Neck
                            sSymbolName = "ZipVNeckCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 19 'SAILOR
                            sSymbolName = "ZipSailor"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Code 20 places InsetSailor, shared across the collar closures.
                        Case 20 ' Sailor
                            sSymbolName = "InsetSailor"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 21 'Italian
                            sSymbolName = "ZipItalianCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        ' Flounce: 28 gives FlouncedJeweledVee with ZipForJeweled, 1 gives
                        ' ZipJewelFlounce, and every other neckline gives ZipFlounce.
                        Case 22 'Flounce
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "FlouncedJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 1 'Jewel
                                    sSymbolName = "ZipJewelFlounce"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipFlounce"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 23 'Bell
                            sSymbolName = "ZipBellCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 24 'Scoop
                            sSymbolName = "ZipScoopCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 25 ' Square
                            sSymbolName = "ZipSquareNeckCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Darted keeps the four-path layout with Zip ForCollar pieces.
                        Case 30 'Darted
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "DartedJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 40 'Flared
                            sSymbolName = "ZipFlared"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 33 'TriangleDrape
                            sSymbolName = "TriangleDrape"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 34 'MockFlat
                            sSymbolName = "ZipMockFlat"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Code 35 follows the Darted layout with Gathered names.
                        Case 35
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "GatheredJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select
                        ' Code 36 follows the same layout with Stand Fall names.
                        Case 36
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "StandFallJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "ZipStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' NotchType 1 to 3 choose ZipLapel and its Clover and Peaked variants;
                        ' other values draw nothing.
                        Case 26 'Stepped
                            Select Case udtStyle.NotchType
                                Case 1
                                    sSymbolName = "ZipLapel"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 2
                                    sSymbolName = "ZipLapelClover"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 3
                                    sSymbolName = "ZipLapelPeaked"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Closure 3 keeps the J1105-W shaped wing shawl in the collar branch too.
                        Case 27 'Shawl
                            Select Case udtStyle.ShawlType
                                Case 1 'Shawl
                                    sSymbolName = "ZipShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 2 ' Wing Shawl
                                    ' Only the exact name J1105-W selects ZipShapedWingShawl.
                                    Select Case udtStyle.StyleName

                                        Case "J1105-W"
                                            sSymbolName = "ZipShapedWingShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        Case Else
                                            sSymbolName = "ZipWingShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    End Select
                                Case 3 'Notch Shawl
                                    Select Case udtStyle.NotchType
                                        Case 1
                                            sSymbolName = "ZipVNotchShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "ZipSquareNotchShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "ZipRoundNotchShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                Case 4 'Scalloped
                                    sSymbolName = "ZipScallopedShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Collar code 28 places ZipRevere.
                        Case 28
                            sSymbolName = "ZipRevere"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Unlisted collar codes, such as 31, get ZipJewel with an unconditional
                        ' JewelForJewel.
                        Case Else
                            sSymbolName = "ZipJewel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            sSymbolName = "JewelForJewel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                    End Select

                ' Closure 7 repeats the collar layout with Hid names and HidForJeweled as the
                ' usual jeweled-vee partner. Mandarin, Band, Nehru and Sport pair with
                ' HidJeweledVee, and the wing shawl ignores StyleName.
                Case 7
                    Select Case udtStyle.CollarStyle

                        Case 1 ' Convertible
                            Select Case udtStyle.FNeckline
                                Case 28
                                    ' CollarStyleLine 1 and 2 share ShirtJeweledVee and 3 gives
                                    ' the scalloped one. HidForJeweled is placed whatever the
                                    ' line.
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "ScallopedJeweledVee"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                    sSymbolName = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                ' Triangle, diamond and keyhole necklines reuse the Back collar
                                ' names of the other closures and add a Hid ForCollar piece.
                                Case 9 ' Triangle
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "BackConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "BackWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                    sSymbolName = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18 ' Diamond
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "BackConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "BackWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                    sSymbolName = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10 ' Keyhole
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "BackConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "BackWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                    sSymbolName = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                ' A line outside 1 to 3 leaves CollarStyle 1 with no collar
                                ' symbol.
                                Case Else
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sSymbolName = "HidConvertible"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "HidWingTip"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "HidScallopedCollar"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                            End Select

                        ' CollarStyle 2 ignores CollarStyleLine.
                        Case 2 'Convertible
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "ShirtJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidConvertible"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Dress shirt has no jeweled-vee path; FNeckline 28 gives HidDressShirt
                        ' alone.
                        Case 3 'Dress shirt
                            Select Case udtStyle.FNeckline
                                Case 9
                                    sSymbolName = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidDressShirt"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Mandarin pairs MandarinJeweledVee with HidJeweledVee.
                        Case 4 'Mandarin
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidMandarin"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Band pairs BandJeweledVee with HidJeweledVee.
                        Case 5 'Band
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "BandJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Nehru pairs NehruJeweledVee with HidJeweledVee.
                        Case 6 ' Nehru
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "NehruJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidNehru"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Sport pairs SportJeweledVee with HidJeweledVee.
                        Case 37 'Sport
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "SportJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidSport"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Wing Tip pairs WingTipJeweledVee with HidForJeweled.
                        Case 7 'Wing Tip
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "WingTipJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidWingTip"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Knit Band pairs KnitBandJeweledVee with HidForJeweled.
                        Case 8 'Knit Band
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "KnitBandJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidKnitBand"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 9 'TurtleNeck
                            sSymbolName = "BackTurtleNeck"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        ' A tie collar with FNeckline 28 gives BackTieCollar and HidForJeweled;
                        ' every other neckline gives HidTieCollar.
                        Case 10 'TieCollar
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "BackTieCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidTieCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select
                        Case 32 'Wrapped TieCollar
                            sSymbolName = "HidWrappedTieCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 11 'TabCollar
                            sSymbolName = "TabCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Ruffle, Flat, Peter-Pan and Square special-case only FNeckline 28 under
                        ' closure 7.
                        Case 12 'Ruffle
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "RuffleJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidRuffle"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 13 'Flat
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "FlatJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidFlat"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 14 'Peter-Pan
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "PeterPanJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidPeterPan"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 15 'Square
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "SquareJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidSquareCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select


                        ' Hood collars have no jeweled-vee path under closure 7.
                        Case 16 'FittedHood
                            Select Case udtStyle.FNeckline
                                Case 9
                                    sSymbolName = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidFittedHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select


                        Case 17 'Hood
                            Select Case udtStyle.FNeckline
                                Case 9
                                    sSymbolName = "BackHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidHood"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Ribbing: 1 gives BackJewelRibbing, 3 and 16 give HidVNeckRibbing, and
                        ' every other neckline gives HidRibbing.
                        Case 29 'Ribbing
                            Select Case udtStyle.FNeckline

                                Case 1 'Jewel
                                    sSymbolName = "BackJewelRibbing"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case 3, 16 'V-Neck
                                    sSymbolName = "HidVNeckRibbing"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Case Else


                                    sSymbolName = "HidRibbing"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)


                            End Select

                        Case 18 'V-Neck
                            sSymbolName = "HidVNeckCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 19 '  Sailor
                            sSymbolName = "HidSailor"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 20 ' Sailor
                            sSymbolName = "InsetSailor"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 21 ' Italian
                            sSymbolName = "HidItalianCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        ' Flounce: 28 gives FlouncedJeweledVee with HidForJeweled, 1 gives
                        ' HidJewelFlounce, and every other neckline gives HidFlounce.
                        Case 22 'Flounce
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "FlouncedJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 1 'Jewel
                                    sSymbolName = "HidJewelFlounce"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidFlounce"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 23 'Bell
                            sSymbolName = "HidBellCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 24 'Scoop
                            sSymbolName = "HidScoopCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        Case 25 'Square neck
                            sSymbolName = "HidSquareNeckCollar"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Darted keeps the four-path layout with Hid ForCollar pieces.
                        Case 30 'Darted
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "DartedJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidDarted"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        Case 40 'Flared
                            sSymbolName = "HidFlared"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 33 'TriangleDrape
                            sSymbolName = "TriangleDrape"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        Case 34 'MockFlat
                            sSymbolName = "HidMockFlat"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Code 35 follows the Darted layout with Gathered names.
                        Case 35
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "GatheredJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidGathered"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select
                        ' Code 36 follows the same layout with Stand Fall names.
                        Case 36
                            Select Case udtStyle.FNeckline
                                Case 28
                                    sSymbolName = "StandFallJeweledVee"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 9
                                    sSymbolName = "BackStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 18
                                    sSymbolName = "BackStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 10
                                    sSymbolName = "BackStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    sSymbolName = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case Else
                                    sSymbolName = "HidStandFall"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' All three notch types use Hid names.
                        Case 26 'Stepped
                            ' NotchType outside 1 to 3 places no lapel symbol.
                            Select Case udtStyle.NotchType
                                Case 1
                                    sSymbolName = "HidLapel"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 2
                                    sSymbolName = "HidLapelClover"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 3
                                    sSymbolName = "HidLapelPeaked"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Wing shawls always use HidWingShawl; StyleName is not read.
                        Case 27 'Shawl
                            Select Case udtStyle.ShawlType
                                Case 1
                                    sSymbolName = "HidShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 2 ' Wing Shawl
                                    sSymbolName = "HidWingShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                Case 3 'Notch Shawl
                                    Select Case udtStyle.NotchType
                                        Case 1
                                            sSymbolName = "HidVNotchShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 2
                                            sSymbolName = "HidSquareNotchShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        Case 3
                                            sSymbolName = "HidRoundNotchShawl"
                                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    End Select
                                Case 4 'Scalloped
                                    sSymbolName = "HidScallopedShawl"
                                    PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            End Select

                        ' Collar code 28 places HidRevere.
                        Case 28
                            sSymbolName = "HidRevere"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        ' Unlisted collar codes, such as 31, get HidJewel with an unconditional
                        ' JewelForJewel.
                        Case Else
                            sSymbolName = "HidJewel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            sSymbolName = "JewelForJewel"
                            PlaceDrawingSymbolBP(sSymbolName, oPoint)
                    End Select

                ' Every other closure with a collar comes here, including 0, 11 and 13. With
                ' CFBoxPleat True it draws a pleat length symbol and an FOpen collar. Otherwise it
                ' draws Back collar symbols. The two paths never both run.
                Case Else
                    ' Here the pleat length depends only on iLength. The garment-type and Crop Top
                    ' tests of the no-collar branch are not made, and no Back symbols follow the
                    ' FOpen collar.
                    If udtStyle.CFBoxPleat = True Then

                        ' iLength 3, 2 and 1 give Long, Knee and Short; other values skip the
                        ' pleat symbol but still place the collar.
                        Select Case iLength

                            Case 3
                                sSymbolName = "JewelBoxPleatLong"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 2
                                sSymbolName = "JewelBoxPleatKnee"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 1
                                sSymbolName = "JewelBoxPleatShort"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)


                        End Select

                        ' Collar codes 26, 27, 28 and 31 have no case on this path, so a pleated
                        ' style with one of them gets only the pleat symbol.
                        Select Case udtStyle.CollarStyle

                            Case 1 ' Convertible
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "ShirtJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        Select Case udtStyle.CollarStyleLine
                                            Case 1
                                                sSymbolName = "FOpenConvertible"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 2
                                                sSymbolName = "FOpenWingTip"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 3
                                                sSymbolName = "FOpenScallopedCollar"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        End Select
                                End Select

                            Case 2 'Convertible
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "ShirtJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "FOpenConvertible"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            ' Dress shirt ignores FNeckline on the pleat path and always gives
                            ' FOpenDressShirt.
                            Case 3 'Dress Shirt
                                sSymbolName = "FOpenDressShirt"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            ' Mandarin, Band, Nehru and Sport place only their JeweledVee symbol
                            ' for FNeckline 28, with no partner, and otherwise their FOpen collar.
                            Case 4 'Mandarin
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "MandarinJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "FOpenMandarin"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            Case 5 'Band
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "BandJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "FOpenBand"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            Case 6  'Nehru
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "NehruJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "FOpenNehru"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            Case 37  'Sport
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "SportJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "FOpenSport"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            Case 7 'Wing Tip
                                sSymbolName = "FOpenWingTip"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 8 'Knit Band
                                sSymbolName = "FOpenKnitBand"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            ' The turtleneck gives FOpenBand on the pleat path, the same symbol a
                            ' Band collar gets.
                            Case 9 'Turtleneck
                                sSymbolName = "FOpenBand"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 10 'Tie Collar
                                sSymbolName = "FOpenTieCollar"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            ' The wrapped tie collar uses BackWrapTieCollar even on the pleat
                            ' path.
                            Case 32 'Wrapped Tie Collar
                                sSymbolName = "BackWrapTieCollar"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 11 'Tab Collar
                                sSymbolName = "TabCollar"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 12 'Ruffle
                                sSymbolName = "FOpenRuffle"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 13 'Flat
                                sSymbolName = "FOpenFlat"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 14 'PeterPan
                                sSymbolName = "FOpenPeterPan"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 15 'Square
                                sSymbolName = "FOpenSquareCollar"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 16 'FittedHood
                                sSymbolName = "FOpenFittedHood"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 17 'Hood
                                sSymbolName = "FOpenHood"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            ' Ribbing: 1 gives BackJewelRibbing, 3 and 16 give BackVNeckRibbing,
                            ' and every other neckline gives FOpenRibbing.
                            Case 29 'Ribbing
                                Select Case udtStyle.FNeckline

                                    Case 1 'Jewel
                                        sSymbolName = "BackJewelRibbing"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 3, 16 'V-Neck
                                        sSymbolName = "BackVNeckRibbing"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case Else


                                        sSymbolName = "FOpenRibbing"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)


                                End Select


                            Case 18 'V-Neck
                                sSymbolName = "FOpenVNeckCollar"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 19 'Sailor
                                sSymbolName = "FOpenSailor"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            ' Code 20 gives FOpenSailorInset here rather than the shared
                            ' InsetSailor.
                            Case 20 ' Sailor
                                sSymbolName = "FOpenSailorInset"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 21 'Italian Trim
                                sSymbolName = "FOpenItalianCollar"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            ' Flounce gives FOpenJewelFlounce for FNeckline 1 and FOpenFlounce for
                            ' every other neckline; a jeweled vee gets no special piece.
                            Case 22 'Flounce
                                Select Case udtStyle.FNeckline

                                    Case 1
                                        sSymbolName = "FOpenJewelFlounce"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        ' Exit Select only leaves this inner Select; the Case Else
                                        ' below would not run in any event.
                                        Exit Select

                                    Case Else

                                        sSymbolName = "FOpenFlounce"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)


                                End Select

                            Case 23 'Bell Trim
                                sSymbolName = "FOpenBell"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 24 'Scoop
                                sSymbolName = "FOpenScoopCollar"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 25 ' SquareNeck
                                sSymbolName = "FOpenSquareNeckCollar"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 30 'Darted
                                sSymbolName = "FOpenDarted"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 40 'Flared
                                sSymbolName = "FOpenFlared"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 33 'TriangleDrape
                                sSymbolName = "TriangleDrape"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 34 'Mock Flat
                                sSymbolName = "FOpenMockFlat"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 35 'Gathered
                                sSymbolName = "FOpenGathered"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 36 'Stand Fall
                                sSymbolName = "FOpenStandFall"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                        End Select

                    Else

                        ' Without a pleat, every collar code draws Back names. The ForCollar piece
                        ' is placed after the collar for CollarStyle 1, dress shirt and the hoods,
                        ' and before it for CollarStyle 2, Mandarin, Band, Nehru, Sport, Wing Tip,
                        ' Knit Band, Darted, Gathered and Stand Fall.
                        Select Case udtStyle.CollarStyle

                            Case 1 ' Convertible
                                Select Case udtStyle.FNeckline
                                    Case 28

                                        ' CollarStyleLine 1 and 2 share ShirtJeweledVee and 3
                                        ' gives the scalloped one; BackForJeweled is always added
                                        ' after it.
                                        Select Case udtStyle.CollarStyleLine
                                            Case 1
                                                sSymbolName = "ShirtJeweledVee"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 2
                                                sSymbolName = "ShirtJeweledVee"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 3
                                                sSymbolName = "ScallopedJeweledVee"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        End Select

                                        sSymbolName = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    ' Example: CollarStyle 1, FNeckline 9 and CollarStyleLine 3
                                    ' with no pleat place BackScallopedCollar then
                                    ' BackTriangleForCollar.
                                    Case 9
                                        Select Case udtStyle.CollarStyleLine
                                            Case 1
                                                sSymbolName = "BackConvertible"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 2
                                                sSymbolName = "BackWingTip"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 3
                                                sSymbolName = "BackScallopedCollar"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        End Select

                                        sSymbolName = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 18
                                        Select Case udtStyle.CollarStyleLine
                                            Case 1
                                                sSymbolName = "BackConvertible"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 2
                                                sSymbolName = "BackWingTip"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 3
                                                sSymbolName = "BackScallopedCollar"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        End Select

                                        sSymbolName = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 10
                                        Select Case udtStyle.CollarStyleLine
                                            Case 1
                                                sSymbolName = "BackConvertible"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 2
                                                sSymbolName = "BackWingTip"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 3
                                                sSymbolName = "BackScallopedCollar"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        End Select

                                        sSymbolName = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    ' Other necklines draw only the Back collar by line; a line
                                    ' outside 1 to 3 draws nothing.
                                    Case Else
                                        Select Case udtStyle.CollarStyleLine
                                            Case 1
                                                sSymbolName = "BackConvertible"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 2
                                                sSymbolName = "BackWingTip"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 3
                                                sSymbolName = "BackScallopedCollar"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        End Select
                                End Select


                            ' CollarStyle 2 places the ForCollar piece first and BackConvertible
                            ' second for necklines 9, 18 and 10.
                            Case 2 'Convertible

                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "ShirtJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 9
                                        sSymbolName = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackConvertible"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 18
                                        sSymbolName = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackConvertible"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 10
                                        sSymbolName = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackConvertible"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case Else
                                        sSymbolName = "BackConvertible"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            ' Dress shirt always places BackDressShirt first and adds a ForCollar
                            ' piece only for necklines 9, 18 and 10; a jeweled vee gets no extra
                            ' symbol.
                            Case 3 'Dress Shirt
                                sSymbolName = "BackDressShirt"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Select Case udtStyle.FNeckline

                                    Case 9
                                        sSymbolName = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 18
                                        sSymbolName = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 10
                                        sSymbolName = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                End Select

                            ' Mandarin, Band, Nehru, Sport, Knit Band and Ruffle pair their
                            ' jeweled-vee front with BackJeweledVee. Convertible, Wing Tip, Tie,
                            ' Flat, Peter-Pan, Square, Flounce, Darted, Gathered and Stand Fall
                            ' use BackForJeweled.
                            Case 4 'Mandarin
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "MandarinJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 9
                                        sSymbolName = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackMandarin"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 18
                                        sSymbolName = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackMandarin"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 10
                                        sSymbolName = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        sSymbolName = "BackMandarin"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "BackMandarin"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            ' Band's jeweled vee uses BandJeweledVee followed by BackJeweledVee.
                            Case 5 'Band
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "BandJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 9
                                        sSymbolName = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackBand"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 18
                                        sSymbolName = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackBand"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 10
                                        sSymbolName = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackBand"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "BackBand"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            ' Nehru places the ForCollar piece before BackNehru for necklines 9,
                            ' 18 and 10.
                            Case 6 'Nehru
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "NehruJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 9
                                        sSymbolName = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackNehru"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 18
                                        sSymbolName = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackNehru"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 10
                                        sSymbolName = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackNehru"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "BackNehru"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            ' Sport follows the Nehru layout with BackSport.
                            Case 37 ' Sport
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "SportJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 9
                                        sSymbolName = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackSport"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 18
                                        sSymbolName = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackSport"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 10
                                        sSymbolName = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackSport"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "BackSport"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select


                            ' Wing Tip pairs its jeweled vee with BackForJeweled, not
                            ' BackJeweledVee.
                            Case 7 'Wing Tip
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "WingTipJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 9
                                        sSymbolName = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackWingTip"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 18
                                        sSymbolName = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackWingTip"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 10
                                        sSymbolName = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackWingTip"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "BackWingTip"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            ' Knit Band pairs its jeweled vee with BackJeweledVee.
                            Case 8 'Knit Band
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "KnitBandJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 9
                                        sSymbolName = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackKnitBand"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 18
                                        sSymbolName = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackKnitBand"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 10
                                        sSymbolName = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackKnitBand"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "BackKnitBand"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            ' The turtleneck uses the shared BackTurtleNeck.
                            Case 9 'Turtleneck
                                sSymbolName = "BackTurtleNeck"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            ' The tie collar always places BackTieCollar and adds BackForJeweled
                            ' only for FNeckline 28.
                            Case 10 'TieCollar
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "BackTieCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        sSymbolName = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "BackTieCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            Case 32 'Wrapped TieCollar
                                sSymbolName = "BackWrapTieCollar"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 11 'Tab Collar
                                sSymbolName = "TabCollar"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            ' Ruffle's jeweled vee pairs with BackJeweledVee, while Flat,
                            ' Peter-Pan and Square below pair with BackForJeweled.
                            Case 12 'Ruffle
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "RuffleJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "BackRuffle"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            Case 13 'Flat
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "FlatJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "BackFlat"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            Case 14 'PeterPan
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "PeterPanJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "BackPeterPan"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            Case 15 'Square
                                Select Case udtStyle.FNeckline
                                    Case 28
                                        sSymbolName = "SquareJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "BackSquareCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            ' Fitted hood places BackFittedHood first and then a ForCollar piece
                            ' for necklines 9, 18 and 10; other necklines, 28 included, get the
                            ' hood alone.
                            Case 16 'FittedHood
                                sSymbolName = "BackFittedHood"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Select Case udtStyle.FNeckline

                                    Case 9
                                        sSymbolName = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 18
                                        sSymbolName = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 10
                                        sSymbolName = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            ' Hood follows the fitted-hood layout with BackHood.
                            Case 17 'Hood
                                sSymbolName = "BackHood"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                Select Case udtStyle.FNeckline

                                    Case 9
                                        sSymbolName = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 18
                                        sSymbolName = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 10
                                        sSymbolName = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            ' Ribbing: 1 gives BackJewelRibbing, 3 and 16 give BackVNeckRibbing,
                            ' and every other neckline gives BackRibbing.
                            Case 29 'Ribbing
                                Select Case udtStyle.FNeckline

                                    Case 1 'Jewel
                                        sSymbolName = "BackJewelRibbing"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 3, 16 'V-Neck
                                        sSymbolName = "BackVNeckRibbing"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case Else


                                        sSymbolName = "BackRibbing"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)


                                End Select

                            Case 18 'V-Neck
                                sSymbolName = "BackVNeckCollar"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 19 'SAILOR
                                sSymbolName = "BackSailor"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 20 ' Sailor
                                sSymbolName = "InsetSailor"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 21 'Italian Trim
                                sSymbolName = "BackItalianCollar"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            ' Flounce: 28 gives FlouncedJeweledVee with BackForJeweled, 1 gives
                            ' BackJewelFlounce, and every other neckline gives BackFlounce.
                            Case 22 'Flounce
                                Select Case udtStyle.FNeckline

                                    Case 28
                                        sSymbolName = "FlouncedJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 1
                                        sSymbolName = "BackJewelFlounce"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case Else
                                        sSymbolName = "BackFlounce"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)


                                End Select

                            Case 23 'Bell Trim
                                sSymbolName = "BackBellCollar"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)


                            Case 24 'Scoop
                                sSymbolName = "BackScoopCollar"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 25 ' Square Neck
                                sSymbolName = "BackSquareNeckCollar"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            ' Darted places the ForCollar piece before BackDarted for necklines 9,
                            ' 18 and 10.
                            Case 30 'Darted
                                Select Case udtStyle.FNeckline

                                    Case 28
                                        sSymbolName = "DartedJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 9
                                        sSymbolName = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackDarted"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 18
                                        sSymbolName = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackDarted"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 10
                                        sSymbolName = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackDarted"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "BackDarted"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            ' Collar code 31 has a case only on this path. On the Sng, Dbl, Zip,
                            ' Hid, Bp and Dia paths it falls to the jewel fallback, and the pleat
                            ' path places nothing for it.
                            Case 31
                                sSymbolName = "InsetCowl"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            Case 40 'Flared
                                sSymbolName = "BackFlared"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 33 'TriangleDrape
                                sSymbolName = "TriangleDrape"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            Case 34 'MockFlat
                                sSymbolName = "BackMockFlat"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                            ' Gathered follows the Darted layout with BackGathered.
                            Case 35 'Gathered
                                Select Case udtStyle.FNeckline

                                    Case 28
                                        sSymbolName = "GatheredJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 9
                                        sSymbolName = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackGathered"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 18
                                        sSymbolName = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackGathered"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 10
                                        sSymbolName = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                        sSymbolName = "BackGathered"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case Else
                                        sSymbolName = "BackGathered"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            ' Stand Fall follows the same layout with BackStandFall.
                            Case 36 'Stand Fall
                                Select Case udtStyle.FNeckline

                                    Case 28
                                        sSymbolName = "StandFallJeweledVee"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        sSymbolName = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 9
                                        sSymbolName = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        sSymbolName = "BackStandFall"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 18
                                        sSymbolName = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        sSymbolName = "BackStandFall"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                    Case 10
                                        sSymbolName = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        sSymbolName = "BackStandFall"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case Else
                                        sSymbolName = "BackStandFall"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            ' NotchType 1 to 3 choose BackLapel and its Clover and Peaked
                            ' variants; other values draw nothing.
                            Case 26 'Stepped
                                Select Case udtStyle.NotchType
                                    Case 1
                                        sSymbolName = "BackLapel"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 2
                                        sSymbolName = "BackLapelClover"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 3
                                        sSymbolName = "BackLapelPeaked"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select

                            ' Wing shawls use BackWingShawl with no style-name test.
                            Case 27 'Shawl
                                Select Case udtStyle.ShawlType
                                    Case 1 'Shawl
                                        sSymbolName = "BackShawl"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 2 ' Wing Shawl
                                        sSymbolName = "BackWingShawl"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 3 'Notch Shawl
                                        Select Case udtStyle.NotchType
                                            Case 1
                                                sSymbolName = "BackVNotchShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 2
                                                sSymbolName = "BackSquareNotchShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                            Case 3
                                                sSymbolName = "BackRoundNotchShawl"
                                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                        End Select
                                    Case 4 'Scalloped
                                        sSymbolName = "BackScallopedShawl"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                End Select
                            ' Collar code 28 places BackRevere.
                            Case 28
                                sSymbolName = "BackRevere"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                            ' Unlisted collar codes get BackJewel with an unconditional
                            ' JewelForJewel.
                            Case Else
                                sSymbolName = "BackJewel"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                sSymbolName = "JewelForJewel"
                                PlaceDrawingSymbolBP(sSymbolName, oPoint)
                        End Select

                    End If

            End Select


        End If

        ' Runs after both branches, so collar styles reach the extension only through this switch.
        ' Garment codes 2, 3, 4, 5 and 7 each have a rule; any other code does nothing here.
        Select Case giGarmentType
            Case 2 'shirts and blouses
                ' Shirts split by exact style name: Peplum depends on PeplumStyle, four names are
                ' skipped, and all others depend on closure and collar.
                Select Case udtStyle.StyleName
                    Case "Peplum"
                        ' PeplumStyle is compared with the exact text Waistband; any other text
                        ' triggers the extension.
                        If udtStyleText.PeplumStyle <> "Waistband" Then

                            GetNecklineExtensionDrawing()

                        End If

                    ' These four names never trigger the extension from this switch. The no-collar
                    ' FDarts and neckline test above can still call it, since it excludes them
                    ' only for the neckline codes.
                    Case "Tie Front", "Classic Vest", "Crop Top", "Pinafore Vest"

                    Case Else


                        ' UClosure 0 and 12 skip the call. Every other closure calls it unless
                        ' CollarStyle is 33. Example: garment 2, UClosure 3 and CollarStyle 13
                        ' call it; UClosure 12 or CollarStyle 33 would not.
                        Select Case udtStyle.UClosure

                            Case 0, 12

                            Case Else
                                If udtStyle.CollarStyle <> 33 Then

                                    GetNecklineExtensionDrawing()
                                End If


                        End Select

                End Select
            ' Swimwear calls the extension for every closure except 12.
            Case 5 'Swimwear
                If udtStyle.UClosure <> 12 Then
                    GetNecklineExtensionDrawing()
                End If
            ' Dresses with ULength 4 and LStyle 10 place an explicit extension symbol by closure
            ' instead of calling GetNecklineExtensionDrawing; every other dress calls it unless
            ' the closure is 11 or 12.
            Case 3 'dresses
                Select Case udtStyle.ULength

                    Case 4

                        Select Case udtStyle.LStyle

                            Case 10

                                'Check for two piece or 3-piece dress 
                                Select Case udtStyle.UClosure

                                    ' Only closures 1, 2, 3 and 7 have an extension symbol. Any
                                    ' other closure on this path places nothing, and the extension
                                    ' routine is not called.
                                    Case 1 'Solid
                                        sSymbolName = "SngExtension"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 2 'Double
                                        sSymbolName = "DblExtension"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    ' The zipper case uses ZipperExtension, not the Zip prefix
                                    ' used by the neckline and collar symbols.
                                    Case 3 ' Zipper
                                        sSymbolName = "ZipperExtension"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)
                                    Case 7 ' Hidden Zip
                                        sSymbolName = "HidExtension"
                                        PlaceDrawingSymbolBP(sSymbolName, oPoint)

                                End Select

                            Case Else

                                ' Closures 11 and 12 skip the call. VB's And evaluates both
                                ' comparisons, which here are only reads of one field.
                                If udtStyle.UClosure <> 12 And udtStyle.UClosure <> 11 Then
                                    GetNecklineExtensionDrawing()
                                End If
                        End Select


                    Case Else

                        ' Same closure rule for dresses that are not ULength 4, whatever LStyle
                        ' holds.
                        If udtStyle.UClosure <> 12 And udtStyle.UClosure <> 11 Then
                            GetNecklineExtensionDrawing()
                        End If


                End Select
            ' Jackets call the extension for every closure except 12.
            Case 7 ' jackets
                If udtStyle.UClosure <> 12 Then
                    GetNecklineExtensionDrawing()
                End If
            ' Pants split by exact style name: five names never call the extension, Peplum and
            ' J1100-W depend on PeplumStyle, and the rest depend only on the closure.
            Case 4 'pants
                Select Case udtStyle.StyleName
                    ' These five exact names never trigger the extension from this switch,
                    ' whatever closure or collar is set.
                    Case "J1105-W", "Capelet", "Jeans", "Cropped", "Box"
                        ' Do nothing
                    Case "Peplum", "J1100-W"
                        ' As for shirts, only the exact text Waistband suppresses the call.
                        If udtStyleText.PeplumStyle <> "Waistband" Then
                            GetNecklineExtensionDrawing()
                        End If

                    Case Else

                        ' Every other pants style calls the extension unless the closure is 12.
                        If udtStyle.UClosure <> 12 Then
                            GetNecklineExtensionDrawing()
                        End If

                End Select

        End Select

    End Sub
End Module
