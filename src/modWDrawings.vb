' Builds the front view of a top on the gsDrawFrontCAD drawing, using the current udtStyle and
' udtSetting values. GetBlouseDrawing first sorts the finished length into short, midlength or
' long and stores the result in the module-level iLength. It then hides and clears the drawing and
' places named symbols in layers: arm and armhole, style pieces, darts, side seams and hem,
' closure and neckline, yoke, sleeve, hemline treatment and pocket. Once the front is shown again
' and zoomed, the same method calls GetBlouseBackDrawing, so the back view is built only after the
' front is complete.
Partial Module modWDrawings

    Dim bReturnVal As Boolean
    Dim SymbolName As String
    Dim dpP0 As Point2d
    ''' <summary>
    ''' Length class of the current garment: 1 is short, 2 is midlength and 3 is long. It starts at
    ''' 1, and GetBlouseDrawing overwrites it on every call before anything reads it.
    ''' </summary>
    Dim iLength As Integer = 1
    Dim iSlvLength As Integer = 1
    Dim iPantLength As Integer = 1

    ''' <summary>
    ''' Rebuilds the front drawing from scratch on each call. Later blocks add to what earlier
    ''' blocks placed, so a style can collect symbols from several of the Select blocks below.
    ''' Blocks whose cases do not match simply place nothing.
    ''' </summary>
    Friend Sub GetBlouseDrawing()
        ' This local hides the module field of the same name. It is not assigned in this method,
        ' so every PlaceDrawingSymbolBP call below receives the same value.
        Dim dpP0 As Point2d

        ' The cut-off is the midpoint between knee depth and side seam length. For example, with
        ' gdSideseam 40 and KneeDepth 22 the cut-off is 40 - 9 = 31. A FinLength of 35 gives long
        ' (3), 25 gives midlength (2), and 20 gives short (1).
        If udtSetting.FinLength > gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            iLength = 3 'long
        ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            iLength = 2 'midlength
        Else
            iLength = 1 'short
        End If

        ' This local hides the module-level SymbolName, so the placements in this method leave
        ' that field unchanged.
        Dim SymbolName As String
        With gsDrawFrontCAD
            ' The drawing stays hidden while it is cleared and refilled. It becomes visible again
            ' only after the last placement.
            gsDrawFrontCAD.Visible = False
            ' Clearing first means symbols from the previously drawn style do not carry over into
            ' this one.
            .ClearDrawing()

            'sleeved garments
            If udtStyle.StyleName = "T1105-W" OrElse
               udtStyle.StyleName = "T1106-W" OrElse
               udtStyle.StyleName = "T1108-W" OrElse
               udtStyle.StyleName = "T1110-W" Then

                ' Arm and armhole symbols apply only to the four styles in the If above. Every
                ' other style skips this whole block.
                Select Case udtStyle.SleeveStyle
                    ' SleeveStyle 27 places nothing at this stage.
                    Case 27 'v-neck halter no sleeve

                    Case 7, 31 'true v-neck halter-haltered saunter
                        SymbolName = "Classic"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        ' Used for every SleeveStyle except 27, 7 and 31. The front neckline
                        ' decides which arm symbols are placed.
                        Select Case udtStyle.FNeckline
                            Case 23
                                SymbolName = "ClassicUpperArm"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ClassicLowerArm"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 22  'square neck
                                ' With a square neck, the upper arm piece appears only when a
                                ' sleeve style is set. The lower arm piece follows regardless.
                                If udtStyle.SleeveStyle > 0 Then
                                    SymbolName = "ClassicUpperArm"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                Select Case udtStyle.StyleName
                                    'dont rotate; leave it as is
                                    Case "Sundress"
                                    Case Else
                                        SymbolName = "ClassicLowerArm"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                End Select
                            Case Else
                                ' In this branch only T1105-W and T1106-W get an armhole symbol.
                                ' T1108-W and T1110-W reach this point but place nothing here.
                                Select Case udtStyle.StyleName
                                    Case "T1105-W", "T1106-W"
                                        ' ArmholeType 2 and 3 both map to Casual. A value outside
                                        ' 1 to 5 places no armhole symbol.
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
                                End Select
                        End Select
                End Select
            End If

            ' Adds the pieces that belong to each style. A style listed here may also get symbols
            ' from the sleeve block above.
            Select Case udtStyle.StyleName
                Case "T1102-W"
                    SymbolName = "DressShirtFront"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "DressShirtBack"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Waist dart symbols are placed only when the count is exactly 1. Any other
                    ' count adds no dart symbols at this point.
                    Select Case udtStyle.NumFWaistDarts
                        Case 1
                            SymbolName = "UpperWaistDart1"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistDart1"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case "T1104-W"
                    ' Passes the length class worked out at the top of this method.
                    GetPeplumDrawing(iLength)

                Case "T1105-W"
                    SymbolName = "SlipNeckHalter"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case "T1106-W"
                    SymbolName = "TiedYoke"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "Kimono"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "Dolman"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case "T1107-W"
                    SymbolName = "TwistTop"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case "T1108-W"
                    SymbolName = "RooTop"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' T1109-W adds no style-specific symbols.
                Case "T1109-W"


                Case "T1110-W"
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

            ' T1104-W gets the peplum darts in place of the general front darts. Styles not named
            ' in this block get no darts here.
            Select Case udtStyle.StyleName
                Case "T1104-W"
                    GetPeplumFrontDarts()

                Case "T1100-W", "T1101-W", "T1111-W", "T1113-W"
                    'darts
                    GetFrontDartsDrawing()

                Case Else

            End Select


            ' Adds side seams and hems. The listed blouses share one rule, shirts use a shorter
            ' form of it, and Caftan uses a fixed hem.
            Select Case udtStyle.StyleName
                Case "T1100-W", "T1101-W", "T1103-W", "T1105-W",
                     "T1106-W", "T1107-W", "T1110-W", "T1111-W", "T1113-W"
                    ' FDarts 11 replaces both the side shape and the hem shape with the flared
                    ' short pair. In that case the checks below are not reached.
                    If udtStyle.FDarts = 11 Then
                        SymbolName = "StraightSideFlaredShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlaredShortHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        'daisy selecting gets the front side seams
                        '   then it selects the back from it
                        GetSideShapeDrawing()
                        'all blouses
                        If udtStyle.HemlineTreatment <> 6 Then
                            ' The hem shape is drawn only when HemlineTreatment is not 6 and
                            ' UClosure is not 11. Either value skips GetHemShapeDrawing, but the
                            ' side shape is still drawn.
                            If udtStyle.UClosure <> 11 Then
                                'daisy selecting gets the front hemline
                                '   then it selects the back from it
                                GetHemShapeDrawing()
                            End If
                        End If
                    End If
                'shirts
                Case "Casual Shirt", "Oversized Shirt"
                    ' Same side and hem rule as the blouses above, without the FDarts 11 check.
                    GetSideShapeDrawing()
                    If udtStyle.HemlineTreatment <> 6 Then
                        If udtStyle.UClosure <> 11 Then
                            GetHemShapeDrawing()
                        End If
                    End If
                'pajama tops-hem is shifted front from true center back
                Case "Caftan"
                    'always hem staight from front to back and hip to hem side view
                    SymbolName = "StraightShortHem"
                    ' Caftan always gets this single hem symbol and never the side or hem shape
                    ' routines.
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select

            ' Adds closure and neckline symbols. Select Case uses the first matching Case, so
            ' T1110-W is handled by its own case and never reaches the collar list below it.
            Select Case udtStyle.StyleName
                Case "Sundress"
                    ' UClosure values 1, 2, 3 and 7 choose the symbol family: Sng, Dbl, Zip or
                    ' Hid, each paired with its extension. Any other value uses the Back neckline
                    ' family.
                    Select Case udtStyle.UClosure
                        Case 1
                            Select Case udtStyle.FNeckline
                                Case 3
                                    SymbolName = "SundressSngVNeck"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 22
                                    SymbolName = "SundressSngSqNeck"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            ' The extension is placed whatever the neckline. A neckline other than
                            ' 3 or 22 gets only the extension.
                            SymbolName = "SngExtension"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Case 2
                            Select Case udtStyle.FNeckline
                                Case 3
                                    SymbolName = "SundressDblVNeck"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 22
                                    SymbolName = "SundressDblSqNeck"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            SymbolName = "DblExtension"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Case 3
                            Select Case udtStyle.FNeckline
                                Case 3
                                    SymbolName = "SundressZipVNeck"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 22
                                    SymbolName = "SundressZipSqNeck"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            SymbolName = "ZipperExtension"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Case 7
                            Select Case udtStyle.FNeckline
                                Case 3
                                    SymbolName = "SundressHidVNeck"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 22
                                    SymbolName = "SundressHidSqNeck"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            SymbolName = "HidExtension"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Case Else
                            Select Case udtStyle.FNeckline
                                Case 3
                                    SymbolName = "SundressBackVNeck"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 22
                                    SymbolName = "SundressBackSqNeck"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                            ' For Sundress, the box pleat is only considered when UClosure matches
                            ' none of the cases above. iLength picks the pleat: for example, 2
                            ' gives JewelBoxPleatKnee.
                            If udtStyle.CFBoxPleat Then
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
                    ' A Peasant closure outside 1, 2, 3 and 7 places no closure symbol. The box
                    ' pleat check below still runs.
                    Select Case udtStyle.UClosure
                        Case 1
                            SymbolName = "SngPeasant"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "SngExtension"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Case 2
                            SymbolName = "DblPeasant"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "DblExtension"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Case 3
                            SymbolName = "ZipPeasant"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ZipperExtension"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)

                        Case 7
                            SymbolName = "HidPeasant"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "HidExtension"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    ' Unlike Sundress, the Peasant pleat does not depend on the closure. When the
                    ' pleat is set, FOpenJewel is also placed after the length-based pleat symbol.
                    If udtStyle.CFBoxPleat Then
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

                ' T1110-W gets only this piece here, so GetNecklineDrawing is not called for it.
                Case "T1110-W"
                    SymbolName = "BackForPlungingVee"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                'blouse-collars
                Case "T1105-W", "T1106-W", "D1101-W", "T1107-W", "T1108-W"
                    'nothing collar related shows on side view

                Case Else
                    ' Any style not matched above gets the general neckline, except the four named
                    ' here.
                    If udtStyle.StyleName <> "Wrap" AndAlso
                       udtStyle.StyleName <> "Bolero Vest" AndAlso
                       udtStyle.StyleName <> "Bustier" AndAlso
                       udtStyle.StyleName <> "Victorian" Then
                        GetNecklineDrawing()
                    End If
            End Select

            ' A yoke is drawn for any UYoke above zero. Zero or a negative value skips it.
            If udtStyle.UYoke > 0 Then
                GetYokeDrawing()
            End If

            ' SleeveStyle 0, 1 and 38 skip the sleeve routine. Every other value calls it,
            ' including 27.
            Select Case udtStyle.SleeveStyle
                Case 0, 1, 38

                Case Else
                    GetSleeveDrawing()

            End Select

            ' This check does not exclude treatment 6. A style can therefore skip
            ' GetHemShapeDrawing above and still get GetHemlineTreatment here.
            If udtStyle.HemlineTreatment > 0 Then
                GetHemlineTreatment()
            End If

            ' Called for every style. Any condition on whether a pocket appears is left to
            ' GetUpperPocketDrawing.
            GetUpperPocketDrawing()

            ' Placed symbols are deselected before the drawing becomes visible again.
            gsDrawFrontCAD.DeSelectAll()
            gsDrawFrontCAD.Visible = True
            ' Zooms to fit after the drawing is visible again.
            .ZoomAllTool()
        End With

        ' Called outside the With block, after the front view is complete. The module field
        ' iLength still holds the length class set above.
        GetBlouseBackDrawing()

    End Sub

End Module
