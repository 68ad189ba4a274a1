' Builds the front technical drawing of a blouse-type garment on the front CAD canvas by placing
' named drawing symbols chosen from the current style settings. It first sorts the finished length
' into one of three length bands, then hides and clears the canvas. A chain of Select Case blocks
' then adds symbols in this order: sleeve and armhole, style-specific body, darts, side and hem
' shapes, closure-driven neckline, then yoke, sleeve, hemline treatment and upper pocket. The
' length band is kept in a module-level field and read later when choosing pleat symbols. The
' canvas is shown again and zoomed only at the end, after which the back drawing is built.
Imports CADENGINECAMEOLib
Partial Module modCDrawings
    ''' <summary>
    ''' Receives the Boolean result of DeSelectAll at the end of GetCBlouseDrawing.
    ''' </summary>
    Private bReturnVal As Boolean
    ''' <summary>
    ''' Length band for the current blouse, where 1 is short, 2 is knee and 3 is long.
    ''' GetCBlouseDrawing recomputes it on every call before the pleat selection reads it.
    ''' </summary>
    Private iLength As Integer = 1
    Private iSlvLength As Integer = 1
    Private iPantLength As Integer = 1
    Public Sub GetCBlouseDrawing()
        ' The threshold is the midpoint between knee depth and side seam. With gdSideseam 40 and
        ' KneeDepth 22, the threshold is 40 - (40 - 22) / 2 = 31. A FinLength of 33 gives band 3,
        ' 25 gives band 2 and 20 gives band 1. Exactly 31 fails the strict test here and lands in
        ' band 2.
        If udtSetting.FinLength > (gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2) Then
            iLength = 3
        ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= (gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2) Then
            iLength = 2
        Else
            iLength = 1
        End If

        ' Get a blouse style with lengths based on hem lengths
        Dim dpP0 As New Point2d
        Dim SymbolName As String

        ' The canvas is hidden while symbols are placed and cleared so nothing from an earlier
        ' drawing remains. It is made visible again only after all placement is done.
        gsDrawFrontCAD.Visible = False
        gsDrawFrontCAD.ClearDrawing()
        ' The four dolman, roo and empire styles skip the whole sleeve and armhole section,
        ' because the GetSleeve block places their own combined symbols.
        Select Case udtStyle.StyleName
            Case "T1105-C", "T1106-C", "T1108-C", "T1110-C"
                GoTo GetSleeve
            Case Else
                GoTo Cont
        End Select
Cont:
        ' Get sleeve type
        Select Case udtStyle.SleeveStyle
            Case 38
                SymbolName = "Sleeveless"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case 27 'Strapless-no bodice

            Case 7, 31
                SymbolName = "Classic"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case Else

                Select Case udtStyle.FNeckline
                    Case 23
                        SymbolName = "ClassicUpperArm"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ClassicLowerArm"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 22
                        ' The upper arm is added only when a sleeve style is set, while the lower
                        ' arm is added for every style except Sundress.
                        If udtStyle.SleeveStyle > 0 Then
                            SymbolName = "ClassicUpperArm"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        Select Case udtStyle.StyleName
                            Case "Sundress"
                            Case Else
                                SymbolName = "ClassicLowerArm"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case Else
                        Select Case udtStyle.StyleName
                            Case "T1105-C", "T1106-C"
                                GoTo Cont1
                            Case Else
                        End Select
                        ' Armhole types 2 and 3 both give the casual body, and 4 gives sleeveless
                        ' except for Jumper. Values outside 1 to 5 place no body symbol here.
                        Select Case udtStyle.ArmholeType
                            Case 1
                                SymbolName = "Classic"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "Casual"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "Casual"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.StyleName
                                    Case "Jumper"
                                    Case Else
                                        SymbolName = "Sleeveless"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 5
                                SymbolName = "StraightArm"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                        End Select
Cont1:
                End Select
        End Select

        ' Insert the necessary neckline drawings
GetSleeve:
        ' Style-specific body symbols are placed here. T1109-C and any style not listed get
        ' nothing from this block.
        Select Case udtStyle.StyleName
            Case "T1102-C" 'DRESS SHIRT
                SymbolName = "DressShirtFront"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "DressShirtBack"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' The dress shirt gets its waist dart pair only when exactly one front waist dart
                ' is chosen.
                Select Case udtStyle.NumFWaistDarts
                    Case 1
                        SymbolName = "UpperWaistDart1"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "WaistDart1"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "T1104-C" 'CLASSIC VEST

                ' Any closure value other than 2, 3 or 7 falls back to the single-breasted vest,
                ' the same as closure 1.
                Select Case udtStyle.UClosure
                    Case 1
                        SymbolName = "ClassicVestSng"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "ClassicVestDbl"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "ClassicVestZip"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 7
                        SymbolName = "ClassicVestHid"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "ClassicVestSng"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "T1105-C" 'DOLMAN JUMPSUIT
                SymbolName = "SlipNeckHalter"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "T1106-C" 'DOLMAN/KIMONO
                SymbolName = "TiedYoke"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Dolman"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "T1107-C" 'OBI TIE TOP
                SymbolName = "TwistTop"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "T1108-C" 'ROO TOP
                SymbolName = "RooTop"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "T1109-C"
            Case "T1110-C" 'EMPIRE

                SymbolName = "Kimono"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Dolman"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "EmpireDrawstring"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "EmpireBow"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "PlungingVee"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

        End Select

        Select Case udtStyle.StyleName
            Case "T1100-C", "T1103-C" 'Tv stretch
                Call GetFrontDartsDrawing()
        End Select

        ' For these styles, FDarts 11 uses the flared short side and hem symbols. Otherwise the
        ' side shape comes from GetSideShapeDrawing, and the hem shape is skipped when the hemline
        ' treatment text is "Godets" or the closure is 11.
        Select Case udtStyle.StyleName
            Case "T1100-C", "T1101-C", "T1103-C", "T1105-C", "T1106-C", "T1107-C", "T1110-C", "T1111-C", "T1112-C"
                Select Case udtStyle.FDarts
                    Case 11
                        SymbolName = "StraightSideFlaredShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlaredShortHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Call GetSideShapeDrawing()
                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            If udtStyle.UClosure <> 11 Then Call GetHemShapeDrawing()
                        End If
                End Select
            ' Casual and oversized shirts follow the same side and hem rule without the FDarts
            ' check.
            Case "Casual Shirt", "Oversized Shirt"
                Call GetSideShapeDrawing()
                If udtStyleText.HemlineTreatment <> "Godets" Then
                    If udtStyle.UClosure <> 11 Then Call GetHemShapeDrawing()
                End If
            Case "Caftan"
                SymbolName = "StraightShortHem"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' This block places the closure-driven neckline and front extension, or a fallback
        ' neckline, per style.
        Select Case udtStyle.StyleName
            Case "Sundress"

                ' Each of closures 1, 2, 3 and 7 pairs a neckline symbol with an extension symbol.
                ' The neckline symbol is placed only for front necklines 3 or 22, while the
                ' extension is placed for any neckline.
                Select Case udtStyle.UClosure
                    Case 1 'Closure is a center front open

                        If udtStyle.FNeckline = 3 Then
                            SymbolName = "SundressSngVNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf udtStyle.FNeckline = 22 Then
                            SymbolName = "SundressSngSqNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                        End If
                        SymbolName = "SngExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 'Closure is a Double Breasted
                        If udtStyle.FNeckline = 3 Then
                            SymbolName = "SundressDblVNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf udtStyle.FNeckline = 22 Then
                            SymbolName = "SundressDblSqNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                        End If
                        SymbolName = "DblExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3 'Closure is = 3, Zippered Cafrigan Top
                        If udtStyle.FNeckline = 3 Then
                            SymbolName = "SundressZipVNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf udtStyle.FNeckline = 22 Then
                            SymbolName = "SundressZipSqNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                        End If
                        SymbolName = "ZipperExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 7 'Closure is = 7, Hidden Cafrigan Top
                        If udtStyle.FNeckline = 3 Then
                            SymbolName = "SundressHidVNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf udtStyle.FNeckline = 22 Then
                            SymbolName = "SundressHidSqNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                        End If
                        SymbolName = "HidExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Other closures get a back neckline variant and no extension. For Sundress,
                    ' only this branch can add a box pleat.
                    Case Else
                        If udtStyle.FNeckline = 3 Then
                            SymbolName = "SundressBackVNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf udtStyle.FNeckline = 22 Then
                            SymbolName = "SundressBackSqNeck"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                        End If

                        If (udtStyle.CFBoxPleat = True) Then
                            ' The pleat symbol follows the band computed at the start. With the
                            ' earlier example, FinLength 25 gives band 2 and so JewelBoxPleatKnee.
                            Select Case iLength
                                Case 3
                                    SymbolName = "JewelBoxPleatLong"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2

                                    SymbolName = "JewelBoxPleatKnee"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 1
                                    SymbolName = "JewelBoxPleatShort"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                End Select
            Case "Peasant"
                ' Closures other than 1, 2, 3 and 7 place no peasant symbol, but the box pleat
                ' block below still runs.
                Select Case udtStyle.UClosure
                    Case 1 'Closure is a center front open
                        SymbolName = "SngPeasant"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SngExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 'Closure is a Double Breasted
                        SymbolName = "DblPeasant"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "DblExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3 'Closure is = 3, Zippered Cafrigan Top
                        SymbolName = "ZipPeasant"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ZipperExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 7 'Closure is = 7, Hidden Cafrigan Top
                        SymbolName = "HidPeasant"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "HidExtension"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' For Peasant, a box pleat also adds FOpenJewel, whatever the closure.
                If (udtStyle.CFBoxPleat = True) Then
                    Select Case iLength
                        Case 3
                            SymbolName = "JewelBoxPleatLong"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2

                            SymbolName = "JewelBoxPleatKnee"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 1
                            SymbolName = "JewelBoxPleatShort"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    SymbolName = "FOpenJewel"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If


            ' These styles get no neckline from this block.
            Case "T1105-C", "T1106-C", "D1101-C", "T1107-C", "T1108-C"

            Case "T1112-C"
                SymbolName = "BackScoop"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case "T1110-C"
                SymbolName = "BackForPlungingVee"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Any other style uses GetNecklineDrawing, except the four listed styles, which get no
            ' neckline here.
            Case Else
                Select Case udtStyle.StyleName
                    Case "Wrap", "Bolero Vest", "Bustier", "Victorian"
                    Case Else
                        Call GetNecklineDrawing()
                End Select
        End Select
        ' Get other blouse details
        If udtStyle.UYoke > 0 Then Call GetYokeDrawing()

        ' Sleeve styles 0, 1 and 38 skip GetSleeveDrawing, and every other value draws a sleeve.
        Select Case udtStyle.SleeveStyle
            Case 0, 1, 38
            Case Else
                Call GetSleeveDrawing()
        End Select

        If udtStyle.HemlineTreatment > 0 Then Call GetHemlineTreatment()

        ' Get astyle upper pocket if selected
        Call GetUpperPocketDrawing()
        ' All placed symbols are deselected before the canvas is shown again.
        bReturnVal = gsDrawFrontCAD.DeSelectAll()
        'Turn the drawing back on.
        gsDrawFrontCAD.Visible = True
        ' Zooms so that every placed symbol fits in view.
        gsDrawFrontCAD.ZoomAllTool()
        ' The back drawing is built only after the front drawing is complete and displayed.
        Call GetCBlouseBackDrawing()
    End Sub
End Module
