' Builds the back view of a jumpsuit-style garment on the gsDrawBackCAD canvas by choosing named
' drawing parts from the fields of udtStyle, udtStyleText and udtSetting and placing each one
' through PlaceBackDrawingSymbolBP. GetJumpsuitBackDrawing clears and hides the canvas and adds
' bodice parts in a fixed order: armhole or shoulder, darts or blouson, waist or empire line, then
' neckline. It then calls GetJumpsuitPantsBackDrawing for the lower half, adds yoke and sleeve
' drawings, and finally deselects, shows and zooms the canvas. GetJumpsuitPantsBackDrawing picks
' crotch, leg and waist parts from StyleName, CrotchCut, the pant length and the leg style, then
' adds hem and pocket drawings. Where a code matches no Case, that step places nothing.
Partial Module modWDrawingsBack


#Region "Jumpsuit - Overalls - Coveralls"

    Friend Sub GetJumpsuitBackDrawing()

        ' b is never assigned in this method, so every PlaceBackDrawingSymbolBP call below
        ' receives the same default b.
        Dim b As Point2d ' base point
        ' Resets the shared module value iLength before any part is placed.
        iLength = 0

        ' The canvas stays hidden while it is cleared and refilled. It is shown again only at the
        ' end of the method, followed by ZoomAllTool, so the view fits every part added, including
        ' those added by the pants, yoke and sleeve calls.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()

        Dim strPart As String

        ' SleeveStyle 27 skips the whole armhole and shoulder block. SleeveStyle 31 or 7 always
        ' gives the Classic armhole, whatever the style name.
        If udtStyle.SleeveStyle <> 27 Then
            If udtStyle.SleeveStyle = 31 Or udtStyle.SleeveStyle = 7 Then
                strPart = "Classic"
                PlaceBackDrawingSymbolBP(strPart, b)
            Else
                'Halter, One Shoulder type
                Select Case udtStyle.StyleName
                    ' Only these four style names get an armhole or shoulder part from here. With
                    ' any other name, and a SleeveStyle other than 27, 31 or 7, nothing is placed
                    ' in this block.
                    Case "Halter",
                        "D1103-W",
                        "One Shoulder",
                        "Strapped"

                        ' BNeckline 23 always places both arm parts. BNeckline 22 always places
                        ' the lower arm, and adds the upper arm only when SleeveStyle is above 0.
                        ' For example, SleeveStyle 0 with BNeckline 22 gives ClassicLowerArm
                        ' alone.
                        Select Case udtStyle.BNeckline
                            Case 23
                                'Upper Arm and Lower Arm
                                strPart = "ClassicUpperArm"
                                PlaceBackDrawingSymbolBP(strPart, b)
                                strPart = "ClassicLowerArm"
                                PlaceBackDrawingSymbolBP(strPart, b)

                            Case 22
                                If udtStyle.SleeveStyle > 0 Then
                                    strPart = "ClassicUpperArm"
                                    PlaceBackDrawingSymbolBP(strPart, b)
                                End If
                                strPart = "ClassicLowerArm"
                                PlaceBackDrawingSymbolBP(strPart, b)

                            Case Else


                                ' Any other BNeckline value falls back to the armhole type. Codes
                                ' 2 and 3 share the Casual part, and codes outside 1 to 5 place
                                ' nothing.
                                Select Case udtStyle.ArmholeType
                                    Case 1
                                        strPart = "Classic"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                    Case 2
                                        strPart = "Casual"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                    Case 3
                                        strPart = "Casual"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                    Case 4
                                        If udtStyle.StyleName <> "Jumper" Then
                                            strPart = "Sleeveless"
                                            PlaceBackDrawingSymbolBP(strPart, b)
                                        End If
                                    Case 5
                                        strPart = "StraightArm"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                End Select
                        End Select
                End Select
            End If
        End If

        ' FDarts 11 is the blouson case. It picks the blouson variant from ULength and skips the
        ' dart and fitted-side parts entirely; ULength 2 and 3 both give EmpireBlouson, and
        ' ULength 0 gives no blouson part.
        Select Case udtStyle.FDarts

            Case 11
                Select Case udtStyle.ULength
                    Case 1
                        strPart = "Blouson"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Case 2
                        strPart = "EmpireBlouson"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Case 3
                        strPart = "EmpireBlouson"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Case 4
                        strPart = "DropBlouson"
                        PlaceBackDrawingSymbolBP(strPart, b)
                End Select

            Case Else
                ' For other FDarts values, only the listed style names get back darts and side
                ' parts. Styles such as Strapped or One Shoulder get none here.
                Select Case udtStyle.StyleName
                    Case "Classic", "Sleeveless",
                     "Tee Shirt", "Halter", "Sundress", "Raglan",
                     "Dolman", "Kimono", "Jumper", "D1101-W", "D1103-W"


                        ' With ULength 3, only Classic also gets the dress back darts, and every
                        ' listed style gets FittedUpperSide. For example, Halter with ULength 3
                        ' gets FittedUpperSide without darts.
                        Select Case udtStyle.ULength
                            Case 3
                                '------default dart configuration for fitted straight designs ------
                                If udtStyle.StyleName = "Classic" Then
                                    GetDressBackDartsDrawing()
                                End If

                                strPart = "FittedUpperSide"
                                PlaceBackDrawingSymbolBP(strPart, b)

                            Case Else
                                ' For any other ULength, every listed style gets the dress back
                                ' darts before its upper side part.
                                GetDressBackDartsDrawing()

                                'Princess Seaming ******
                                Select Case udtStyle.SleeveStyle
                                    ' Sleeve styles 22 and 23 need the kimono form of the fitted
                                    ' upper side. All other sleeve styles use the plain
                                    ' FittedUpperSide.
                                    Case 22, 23
                                        strPart = "KimonoFittedUpperSide"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                    Case Else
                                        strPart = "FittedUpperSide"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                End Select

                        End Select
                End Select
        End Select

        ' Waist and empire lines are chosen from ULength. ULength 0 and codes above 3 place no
        ' waist line in this block.
        Select Case udtStyle.ULength
            Case 1
                ' In the ULength 1 case, every FDarts value from 0 to 13 except 11 gives the same
                ' Waistline part. FDarts 11 already placed a blouson part above, and values
                ' outside 0 to 13 place nothing.
                Select Case udtStyle.FDarts
                    Case 0
                        strPart = "Waistline"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Case 11
                        'Dont draw top line
                    Case 8 To 10, 12, 13
                        strPart = "Waistline"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Case 1 To 7
                        strPart = "Waistline"
                        PlaceBackDrawingSymbolBP(strPart, b)
                End Select


            Case 2
                ' The empire line is left out for blouson (FDarts 11), but the Waistline is placed
                ' for every ULength 2 design.
                If udtStyle.FDarts <> 11 Then
                    strPart = "EmpireWaist"
                    PlaceBackDrawingSymbolBP(strPart, b)
                End If

                strPart = "Waistline"
                PlaceBackDrawingSymbolBP(strPart, b)

                ' The midriff part is chosen by matching the text in udtStyleText.MidriffStyle
                ' exactly. Any other text, including an empty one, adds no midriff part.
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        strPart = "MidriffGathers"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Case "Pleated"
                        strPart = "MidriffPleats"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Case "Cummerbund"
                        strPart = "MidriffCummerbund"
                        PlaceBackDrawingSymbolBP(strPart, b)
                End Select

            Case 3
                Select Case udtStyle.FDarts
                    ' For FDarts 1 to 7, the empire bodice and skirt darts are added only when the
                    ' back darts are not in the 5 to 8 range and NumBTorsoDarts is exactly 1.
                    ' EmpireWaist is placed whether or not those darts are added.
                    Case 1 To 7

                        Select Case udtStyle.BDarts
                            Case 5 To 8 'Darts On Waist and under arm in back only
                            Case Else
                                If udtStyle.NumBTorsoDarts = 1 Then
                                    strPart = "EmpireBodiceDart"
                                    PlaceBackDrawingSymbolBP(strPart, b)
                                    strPart = "EmpireSkirtDart"
                                    PlaceBackDrawingSymbolBP(strPart, b)
                                End If
                        End Select

                        strPart = "EmpireWaist"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Case 11 'blouson, EmpireBlouson already placed above
                    Case Else
                        strPart = "EmpireWaist"
                        PlaceBackDrawingSymbolBP(strPart, b)
                End Select
        End Select

        ' UStyle picks the back neckline. Codes 6 and 5 pair the neck part with a closure:
        ' BClosure 3 adds the Sng pair with SngExtension, BClosure 1 adds the zipper pair with
        ' ZipperExtension, and any other value adds the plain back.
        Select Case udtStyle.UStyle
            Case 6
                Select Case udtStyle.BClosure
                    Case 3
                        strPart = "SundressSngSqNeck"
                        PlaceBackDrawingSymbolBP(strPart, b)
                        strPart = "SngExtension"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Case 1
                        strPart = "SundressZipSqNeck"
                        PlaceBackDrawingSymbolBP(strPart, b)
                        strPart = "ZipperExtension"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Case Else
                        strPart = "SundressBackSqNeck"
                        PlaceBackDrawingSymbolBP(strPart, b)
                End Select
            Case 5
                Select Case udtStyle.BClosure
                    Case 3
                        strPart = "HalterBackSng"
                        PlaceBackDrawingSymbolBP(strPart, b)
                        strPart = "SngExtension"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Case 1
                        strPart = "HalterBackZip"
                        PlaceBackDrawingSymbolBP(strPart, b)
                        strPart = "ZipperExtension"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Case Else
                        strPart = "HalterBack"
                        PlaceBackDrawingSymbolBP(strPart, b)
                End Select
            ' These UStyle codes, together with 18 and 20, place no back neckline at all.
            Case 10, 17, 19, 21, 23
            Case 18
            Case 20
            Case Else
                ' For every other UStyle, BClosure 0 uses the jumpsuit neckline routine, and any
                ' other closure code uses the general neckline routine.
                Select Case udtStyle.BClosure
                    Case 0
                        GetJumpsuitNecklineBackDrawing()
                    Case Else
                        GetNecklineBackDrawing()
                End Select
        End Select

        ' The pants are always drawn after the bodice parts, and before the yoke and sleeves.
        GetJumpsuitPantsBackDrawing()

        ' The yoke drawing is added only when UYoke is positive.
        If udtStyle.UYoke > 0 Then
            GetYokeBackDrawing()
        End If

        ' Sleeves are drawn only when SleeveStyle is positive. UStyle 21 uses the left-sleeve
        ' routine instead of the general one.
        If udtStyle.SleeveStyle > 0 Then
            Select Case udtStyle.UStyle
                Case 21
                    GetSleeveLeftBackDrawing()
                Case Else
                    GetSleeveBackDrawing()
            End Select
        End If

        ' The selection is cleared before the canvas is made visible again.
        gsDrawBackCAD.DeSelectAll()

        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub

    ''' <summary>
    ''' Chooses the back pant parts and places them on the same canvas. It sets the shared
    ''' iPantLength from PantLenOption, and that value (1 to 5: shorts, bermuda, knee, capri, full)
    ''' drives every length choice below. It does not hide, show or zoom the canvas; when it is
    ''' called from GetJumpsuitBackDrawing, the caller does that around it.
    ''' </summary>
    Friend Sub GetJumpsuitPantsBackDrawing()
        ' As in the caller, b is never assigned here, so every placement receives the same default
        ' b.
        Dim b As Point2d ' base point
        iPantLength = udtStyle.PantLenOption
        Dim strPart As String

        Select Case udtStyle.StyleName

            Case "Classic", "Princess"
                If udtStyle.StyleName <> "Overalls" _
                And udtStyle.StyleName <> "Coveralls" _
                And udtStyle.StyleName <> "Straight Arm" Then
                    strPart = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(strPart, b)
                End If

                ' CrotchCut 1 to 3 picks a leg outline from the pant length. Lengths 1 to 3 ignore
                ' the leg style, and lengths 4 and 5 map PantLegStyle 1 to 5 to slim, tapered,
                ' flared, straight and boot-cut parts. Other lengths or leg styles place nothing.
                Select Case udtStyle.CrotchCut
                    Case 1, 2, 3
                        Select Case iPantLength
                            Case 1
                                strPart = "Shorts"
                                PlaceBackDrawingSymbolBP(strPart, b)
                            Case 2
                                strPart = "Bermuda"
                                PlaceBackDrawingSymbolBP(strPart, b)
                            Case 3
                                strPart = "Knee"
                                PlaceBackDrawingSymbolBP(strPart, b)
                            Case 4
                                Select Case udtStyle.PantLegStyle
                                    Case 2
                                        strPart = "Capri"
                                        PlaceBackDrawingSymbolBP(strPart, b)

                                    Case 1
                                        strPart = "SlimCapri"
                                        PlaceBackDrawingSymbolBP(strPart, b)

                                    Case 3
                                        strPart = "FlaredCapri"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                    Case 5
                                        strPart = "BootCutCapri"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                    Case 4
                                        strPart = "StraightCapri"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                End Select

                            Case 5
                                Select Case udtStyle.PantLegStyle
                                    Case 2
                                        strPart = "SlackTaperedLong"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                    Case 1
                                        strPart = "SlackSlimLong"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                    Case 3
                                        strPart = "SlackFlared"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                    Case 4
                                        strPart = "SlackStraight"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                    Case 5
                                        strPart = "SlackBootCut"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                End Select
                        End Select
                End Select

                ' This second test adds parts on top of the first one. CrotchCut 4 gets PantCrotch
                ' plus a culottes part chosen by length alone. CrotchCut 2 gets a trousers part as
                ' well as the leg part above; for example, length 1 with CrotchCut 2 places both
                ' Shorts and TrousersShorts.
                Select Case udtStyle.CrotchCut
                    Case 4
                        strPart = "PantCrotch"
                        PlaceBackDrawingSymbolBP(strPart, b)
                        Select Case iPantLength
                            Case 1
                                strPart = "CulottesShorts"
                                PlaceBackDrawingSymbolBP(strPart, b)
                            Case 2
                                strPart = "CulottesBermuda"
                                PlaceBackDrawingSymbolBP(strPart, b)
                            Case 3
                                strPart = "CulottesKnee"
                                PlaceBackDrawingSymbolBP(strPart, b)
                            Case 4
                                strPart = "CulottesCapri"
                                PlaceBackDrawingSymbolBP(strPart, b)
                            Case 5
                                strPart = "Culottes"
                                PlaceBackDrawingSymbolBP(strPart, b)
                        End Select

                    Case 2
                        Select Case iPantLength
                            Case 1
                                strPart = "TrousersShorts"
                                PlaceBackDrawingSymbolBP(strPart, b)
                            Case 2
                                strPart = "TrousersBermuda"
                                PlaceBackDrawingSymbolBP(strPart, b)
                            Case 3
                                strPart = "TrousersKnee"
                                PlaceBackDrawingSymbolBP(strPart, b)
                            Case 4
                                strPart = "TrousersCapri"
                                PlaceBackDrawingSymbolBP(strPart, b)
                            Case 5
                                Select Case udtStyle.PantLegStyle
                                    ' At full length, leg styles 2 and 4 share the plain Trousers
                                    ' part.
                                    Case 2, 4
                                        strPart = "Trousers"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                    Case 1
                                        strPart = "TrouserSlim"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                    Case 3
                                        strPart = "TrouserFlared"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                    Case 5
                                        strPart = "TrouserBootCut"
                                        PlaceBackDrawingSymbolBP(strPart, b)
                                End Select
                        End Select
                End Select

                ' Applies to Classic; Princess gets these from the block below. When ULength is 0
                ' and BDarts is 5 to 8, the princess waist and trouser legs are added on top of the
                ' symbols above. SsDrop above 0 selects the hip-hugger waist instead of the natural one.
                If udtStyle.ULength = 0 AndAlso udtStyle.StyleName <> "Princess" Then
                    ' BDarts values outside 5 to 8 add nothing in this block.
                    Select Case udtStyle.BDarts
                        Case 5 To 8
                            If udtSetting.SsDrop > 0 Then
                                strPart = "PrincessHipHugger"
                                PlaceBackDrawingSymbolBP(strPart, b)
                            Else
                                strPart = "PrincessWaist"
                                PlaceBackDrawingSymbolBP(strPart, b)
                            End If

                            ' This is the same length and leg-style table used in the CrotchCut 2
                            ' branch above.
                            Select Case iPantLength
                                Case 1
                                    strPart = "TrousersShorts"
                                    PlaceBackDrawingSymbolBP(strPart, b)
                                Case 2
                                    strPart = "TrousersBermuda"
                                    PlaceBackDrawingSymbolBP(strPart, b)
                                Case 3
                                    strPart = "TrousersKnee"
                                    PlaceBackDrawingSymbolBP(strPart, b)
                                Case 4
                                    strPart = "TrousersCapri"
                                    PlaceBackDrawingSymbolBP(strPart, b)
                                Case 5
                                    Select Case udtStyle.PantLegStyle
                                        Case 2, 4
                                            strPart = "Trousers"
                                            PlaceBackDrawingSymbolBP(strPart, b)
                                        Case 1
                                            strPart = "TrouserSlim"
                                            PlaceBackDrawingSymbolBP(strPart, b)
                                        Case 3
                                            strPart = "TrouserFlared"
                                            PlaceBackDrawingSymbolBP(strPart, b)
                                        Case 5
                                            strPart = "TrouserBootCut"
                                            PlaceBackDrawingSymbolBP(strPart, b)
                                    End Select
                            End Select
                    End Select
                End If

                ' A Princess design always gets a princess waist and a trousers leg, whatever its
                ' CrotchCut and ULength. These are placed in addition to any crotch-cut parts
                ' chosen above. A positive SsDrop selects the hip-hugger waist.
                If udtStyle.StyleName = "Princess" Then
                    If udtSetting.SsDrop > 0 Then
                        strPart = "PrincessHipHugger"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Else
                        strPart = "PrincessWaist"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    End If

                    Select Case iPantLength
                        Case 1
                            strPart = "TrousersShorts"
                            PlaceBackDrawingSymbolBP(strPart, b)
                        Case 2
                            strPart = "TrousersBermuda"
                            PlaceBackDrawingSymbolBP(strPart, b)
                        Case 3
                            strPart = "TrousersKnee"
                            PlaceBackDrawingSymbolBP(strPart, b)
                        Case 4
                            strPart = "TrousersCapri"
                            PlaceBackDrawingSymbolBP(strPart, b)
                        Case 5
                            Select Case udtStyle.PantLegStyle
                                Case 2, 4
                                    strPart = "Trousers"
                                    PlaceBackDrawingSymbolBP(strPart, b)
                                Case 1
                                    strPart = "TrouserSlim"
                                    PlaceBackDrawingSymbolBP(strPart, b)
                                Case 3
                                    strPart = "TrouserFlared"
                                    PlaceBackDrawingSymbolBP(strPart, b)
                                Case 5
                                    strPart = "TrouserBootCut"
                                    PlaceBackDrawingSymbolBP(strPart, b)
                            End Select
                    End Select
                End If

            ' A Gathered design always gets PantCrotch, plus an EmpirePegTop variant chosen by
            ' length alone; PantLegStyle and CrotchCut are not consulted.
            Case "Gathered"
                strPart = "PantCrotch"
                PlaceBackDrawingSymbolBP(strPart, b)

                Select Case iPantLength
                    Case 1
                        strPart = "EmpirePegTopShorts"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Case 2
                        strPart = "EmpirePegTopBermuda"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Case 3
                        strPart = "EmpirePegTopKnee"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Case 4
                        strPart = "EmpirePegTopCapri"
                        PlaceBackDrawingSymbolBP(strPart, b)
                    Case 5
                        strPart = "EmpirePegTop"
                        PlaceBackDrawingSymbolBP(strPart, b)
                End Select

        End Select

        ' The hemline is drawn for Princess and Gathered designs, and for Classic except with
        ' CrotchCut 4. Any other style name gets no hem from this method.
        Select Case udtStyle.StyleName

            Case "Classic"
                Select Case udtStyle.CrotchCut
                    Case 4

                    Case Else
                        GetPantsBackHemlineDrawing()
                End Select

            Case "Princess", "Gathered"
                ' draw hem of pants pattern
                GetPantsBackHemlineDrawing()

        End Select

        ' Pocket drawing runs for every style name, including names that received no leg parts
        ' above.
        GetPantsPocketBackDrawing()

        ' The selection is cleared so the placed parts are not left selected when the canvas is
        ' shown.
        gsDrawBackCAD.DeSelectAll()

    End Sub

#End Region

End Module
