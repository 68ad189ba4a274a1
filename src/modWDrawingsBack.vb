' Builds the back view of a blouse pattern on the gsDrawBackCAD canvas by placing named template
' symbols chosen from the style settings in udtStyle and the measurements in udtSetting and
' gdSideseam. GetBlouseBackDrawing first sorts the finished length into one of three length
' classes held in iLength. It then clears the hidden canvas and adds pieces in a fixed order: arm
' and armhole shapes, style templates, back darts, side and hem shapes, closure and neckline,
' sleeves, yoke and hemline treatment. SymbolName and dpP0 are module-level values passed to each
' PlaceBackDrawingSymbolBP call, while several parts are handed to separate Get...BackDrawing
' routines.
Partial Module modWDrawingsBack

    ''' <summary>
    ''' Holds the name for the next PlaceBackDrawingSymbolBP call. It is overwritten before each
    ''' placement, but in the closure section a Case may only set it, so the shared call after that
    ''' Select places it.
    ''' </summary>
    Private SymbolName As String
    ''' <summary>
    ''' Insertion point passed unchanged to every symbol placement in GetBlouseBackDrawing.
    ''' </summary>
    Private dpP0 As Point2d
    ''' <summary>
    ''' Length class 3, 2 or 1, matching the Long, Knee and Short box pleat symbols. It also selects
    ''' the peplum variant, so it must be set before either of these is used.
    ''' </summary>
    Private iLength As Integer
    Private iSlvLength As Integer
    Private iPantLength As Integer

    ''' <summary>
    ''' Runs top to bottom with one jump, and returns nothing. Its result is the set of symbols left
    ''' on gsDrawBackCAD.
    ''' </summary>
    Friend Sub GetBlouseBackDrawing()

        ' Blouse input
        If udtSetting.FinLength > gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
            ' The cut-off is the midpoint between knee depth and side seam, (gdSideseam +
            ' KneeDepth) / 2. With gdSideseam 40 and KneeDepth 22 the cut-off is 31. A FinLength
            ' of 35 gives 3, while 25 and exactly 31 both give 2. A FinLength of 20, below the
            ' knee depth, gives 1.
            iLength = 3
        ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - (gdSideseam - udtSetting.KneeDepth) / 2 Then
            iLength = 2
        Else
            iLength = 1
        End If

        ' The canvas is hidden and emptied before any placement so pieces from an earlier drawing
        ' do not mix with this one. It is shown again only after the last piece.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()

        ' Upper part up to the front dart intake
        ' -----------------------------------------------------------------------------------------------
        Select Case udtStyle.StyleName
            Case "T1105-W", "T1106-W", "T1110-W"
                ' These three styles get no arm symbol; their upper part comes only from the style
                ' section after the label.
                GoTo JustLowerPartDrawing
        End Select

        ' Plot the arm drawing
        Select Case udtStyle.SleeveStyle
            ' Sleeve style 27 places no arm symbol at all.
            Case 27
            ' Sleeve styles 7 and 31 use the single Classic symbol, whatever the neckline or
            ' armhole type.
            Case 7, 31
                ' Remove the sleeves from the upper part and place upper and lower arm drawing
                ' together to lower arm to simplify the template file 10/11/09
                SymbolName = "Classic"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case Else


                ' Revised to place both upper two lower arms together, reviewed - 10/16/09
                ' Delete the lower arm box pleats for width, reviewed - 5/07/2018
                Select Case udtStyle.BNeckline
                    ' Strapless and Bussier, reviewed - 10/16/09
                    Case 13
                        ' Neckline 13 always gets both the upper and lower arm.
                        SymbolName = "ClassicUpperArm"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ClassicLowerArm"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' Swim halter, tank suit. Add sleeves, reviewed - 2/7/2020
                    Case 16
                        ' Neckline 16 adds the upper arm only when a sleeve style is chosen. The
                        ' lower arm is added for every style except Sundress.
                        If udtStyle.SleeveStyle > 0 Then
                            SymbolName = "ClassicUpperArm"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        Select Case udtStyle.StyleName
                            Case "Sundress"
                            Case Else
                                SymbolName = "ClassicLowerArm"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        ' Revised to add the new styles - 2/18/2018
                        Select Case udtStyle.ArmholeType
                            ' The armhole type picks the arm symbol; types other than 1 to 5 place
                            ' nothing here.
                            Case 1
                                SymbolName = "Classic"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                ' Revised to add the sleeveless style, reviewed - 6/7/2019
                                Select Case udtStyle.StyleName
                                    'Add T1108-W new sleeveless style, reviewed - 8/16/2019
                                    Case "T1108-W"
                                        ' For T1108-W, armhole type 2 uses the same Sleeveless
                                        ' symbol as type 4.
                                        SymbolName = "Sleeveless"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "Casual"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 3
                                SymbolName = "Casual"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                ' Add a jumper condition statement, reviewed - 8/7/2018
                                Select Case udtStyle.StyleName
                                    ' Jumper with armhole type 4 gets no arm symbol.
                                    Case "Jumper"
                                    Case Else
                                        SymbolName = "Sleeveless"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 5
                                SymbolName = "StraightArm"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select

' Reached either by falling through the arm section or by the jump above.
JustLowerPartDrawing:
        Select Case udtStyle.StyleName
            ' Add style T1102-W, reviewed - 2/20/2018
            Case "T1102-W"
                SymbolName = "DressShirtBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "DressShirtYoke"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' The centre back box pleat symbol is added to the dress shirt only when the pleat
                ' option is on.
                If udtStyle.CbBoxPleat = True Then
                    SymbolName = "DressShirtBackPleat"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
                ' Only a count of one back waist dart draws the upper and lower dart symbols;
                ' other counts add none here.
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        SymbolName = "UpperWaistDart1"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "WaistDart1"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' Add blouse template
                ' -----------------------------------------------------------------------------------------------
            Case "T1104-W"
                '  Add the peplum condition for T1104-W, reviewed - 4/15/2018
                ' Add iLength to select the short peplum drawing, reviewed 7/25/20
                GetPeplumBackDrawing(iLength)
                '  Add template T1105-W, T1106-W and reviewed - 1/31/2018
            Case "T1105-W"
                SymbolName = "HalterBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "T1106-W"
                '  Add T1106-W "Kimono" template, reviewed - 6/21/2018
                SymbolName = "ChestYokeStraight"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Kimono"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Dolman"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' T1107-W and T1109-W place no style template in this section.
            Case "T1107-W"
                ' Add T1107-W. "Poncho" blouse reviewed - 6/22/2018
            Case "T1108-W"
                SymbolName = "OversizedShirt"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "T1109-W"
                '''doesn't have a trace as of 05/22/19
            Case "T1110-W"
                SymbolName = "Kimono"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Dolman"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "EmpireWaist"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "EmpireDrawstringBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select


        ' Lower part below the waistline
        ' -----------------------------------------------------------------------------------------------
        ' Plot the first back dart
        Select Case udtStyle.StyleName
            ' Back darts are drawn only for these styles, and T1104-W uses the peplum dart routine
            ' instead.
            Case "T1104-W"
                GetPeplumBackDartsDrawing()
                ' "T1111-W", reviewed - 9/1/2023
            Case "T1100-W", "T1101-W", "T1111-W", "T1113-W"
                GetBackDartsDrawing()
        End Select

        ' Place lower drawing
        ' Begin a brand new section, reviewed - 4/29/2021
        Select Case udtStyle.StyleName
            ' For the listed styles, front dart option 11 replaces the side and hem shapes with
            ' the flared short pair. Styles not named in any Case, such as T1102-W, T1104-W and
            ' T1108-W, get no lower shape from this section.
            Case "T1100-W", "T1101-W", "T1103-W", "T1105-W", "T1106-W", "T1107-W", "T1110-W", "T1111-W", "T1113-W"
                Select Case udtStyle.FDarts
                    Case 11
                        SymbolName = "StraightSideFlaredShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlaredShortHem"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        GetSideShapeBackDrawing()
                        ' Hemline treatment 6 skips the plain hem shape. Because 6 is above zero,
                        ' GetHemlineTreatmentBackDrawing still runs near the end, so the treatment
                        ' takes the hem's place.
                        If udtStyle.HemlineTreatment = 6 Then
                        Else
                            GetHemShapeBackDrawing()
                        End If
                End Select
            ' These styles get only the hem shape, with no side shape, and keep the same
            ' treatment-6 exception.
            Case "Casual", "Oversized"
                If udtStyle.HemlineTreatment = 6 Then
                Else
                    GetHemShapeBackDrawing()
                End If
            Case "Caftan"
                SymbolName = "StraightShortHem"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' Add the closure options
        Select Case udtStyle.StyleName
            Case "Sundress"    ' Halter
                ' Zipper closures place the neckline symbol and leave the matching extension name
                ' in SymbolName, which the call after End Select then places. For a back closure
                ' only the name is set, so that call places SundressBackSqNeck alone.
                Select Case udtStyle.BClosure
                    Case 3                  ' Zipper at the side
                        SymbolName = "SundressSngSqNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SngExtension"
                    Case 1                     ' Zipper at the front
                        SymbolName = "SundressZipSqNeck"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ZipperExtension"
                    Case Else          ' Zipper at the back
                        SymbolName = "SundressBackSqNeck"
                End Select
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                If udtStyle.CbBoxPleat = True Then
                    ' iLength is always 1, 2 or 3 here, so exactly one pleat symbol is placed.
                    Select Case iLength
                        Case 3
                            SymbolName = "JewelBoxPleatLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "JewelBoxPleatKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 1
                            SymbolName = "JewelBoxPleatShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
            Case "Halter"
                ' Same pattern as Sundress. Side and front zippers add an extension through the
                ' shared call, and otherwise only HalterBack is placed.
                Select Case udtStyle.BClosure
                    Case 3
                        SymbolName = "HalterBackSng"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SngExtension"
                    Case 1
                        SymbolName = "HalterBackZip"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ZipperExtension"
                    Case Else
                        SymbolName = "HalterBack"
                End Select
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                If udtStyle.CbBoxPleat = True Then
                    Select Case iLength
                        Case 3
                            SymbolName = "JewelBoxPleatLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "JewelBoxPleatKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 1
                            SymbolName = "JewelBoxPleatShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
            Case "Peasant"
                ' Revised after moving peasant template to this drawing - 4/16/09
                If udtStyle.CbBoxPleat = True Then
                    Select Case iLength
                        Case 3
                            SymbolName = "JewelBoxPleatLong"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "JewelBoxPleatKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 1
                            SymbolName = "JewelBoxPleatShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    SymbolName = "FOpenJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            ' These two styles get no neckline or closure symbol.
            Case "T1105-W", "D1101-W"

            Case Else
                ' Every style not named above, including the T11xx templates other than T1105-W,
                ' takes its neckline from GetNecklineBackDrawing.
                GetNecklineBackDrawing()
        End Select
        Select Case udtStyle.SleeveStyle
            ' Sleeve styles 0, 1 and 38 skip the sleeve drawing. Every other value calls it,
            ' including 27, which placed no arm symbol above.
            Case 0, 1, 38
            Case Else
                GetSleeveBackDrawing()
        End Select


        ' Yoke back drawing
        If udtStyle.UYoke > 0 Then GetYokeBackDrawing()
        ' -----------------------------------------------------------------------------------------------

        ' Revised after the Lower Hem dialog box code was added, reviewed - 11/16/2010
        If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatmentBackDrawing()

        ' Deselecting, showing and zooming come last, after the yoke and hemline treatment, so the
        ' canvas appears once with every piece placed and fitted to the view.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub

End Module
