' Builds the front view of a jacket in the gsDrawFrontCAD control by placing named drawing symbols
' and calling drawing helpers chosen from the current style and measurement settings. It first
' sorts the finished length into one of three bands and stores it in the module-level iLength,
' which later selects the short, knee or long variant of hems, sides, panels and pleats. Symbols
' then go on in layers: armhole, a per-style block, kick and side pleats, front darts, side and
' hem shapes, neckline, hemline treatment, sleeves and upper pockets. Some styles call the
' neckline or sleeve helpers inside their own branch, and the later generic calls leave those
' styles out so each helper runs once. The canvas is hidden and cleared before any placement and
' shown and zoomed only after it, and the back drawing is produced last.
Option Strict Off
Option Explicit On

Imports CADEngine
Imports CADEngine.CADEngineAPIdef

Partial Module modCDrawings
    ''' <summary>
    ''' Reads udtSetting, udtStyle and udtStyleText and draws on gsDrawFrontCAD; it takes no
    ''' arguments and returns nothing. The only results are the symbols left on the canvas, the
    ''' iLength band and bReturnVal from the deselect call.
    ''' </summary>
    Public Sub GetCJacketDrawing()
        ' The same ptAttach is passed to every PlaceDrawingSymbolBP call in this method; nothing
        ' here assigns it.
        Dim ptAttach As Point2d
        Dim bTrue As Boolean
        Dim sSymbol As String
        ' bTrue exists only so the Asymmetrical branch can write Case bTrue. That case then
        ' matches when FYoke equals True.
        bTrue = True
        ' Splits the length at the knee depth and at the midpoint between knee and sideseam.
        ' Example: gdSideseam 40 and KneeDepth 24 give a cut of 40 - (40 - 24) / 2 = 32. FinLength
        ' 35 gives band 3, 28 gives 2, 20 gives 1. A FinLength of exactly 32 is not greater than
        ' the cut, so it lands in band 2.
        If (udtSetting.FinLength) > (gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2)) Then
            iLength = 3
        ElseIf (udtSetting.FinLength >= udtSetting.KneeDepth) And (udtSetting.FinLength <= (gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2))) Then
            iLength = 2
        Else
            iLength = 1
        End If

        ' The canvas stays hidden until every symbol is placed; it is made visible again only
        ' after the final deselect.
        gsDrawFrontCAD.Visible = False 'Turn visibility of the CAD screen off so we don't see thing changing
        ' Clearing first means symbols from an earlier drawing do not pile up under the new ones.
        gsDrawFrontCAD.ClearDrawing() 'Clear any drawing information left on the screen

        'Place drawing symbols in the appropriate files
        If udtStyle.SleeveStyle <> 27 Then
            ' The Jeans style gets no armhole symbol here because its own branch below places the
            ' JeansJacket symbols. Sleeve style 27 also skips this whole block.
            If udtStyle.StyleName <> "Jeans" Then
                ' Sleeve styles 31 and 7 always take the Classic armhole, whatever ArmholeType
                ' holds.
                If udtStyle.SleeveStyle = 31 Or udtStyle.SleeveStyle = 7 Then
                    sSymbol = "Classic"
                    PlaceDrawingSymbolBP(sSymbol, ptAttach)
                Else
                    ' LowArmhole reuses the Casual symbol. An armhole type not listed here places
                    ' no armhole symbol.
                    Select Case udtStyle.ArmholeType
                        Case enumArmholeType.Classic
                            sSymbol = "Classic"
                            PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        Case enumArmholeType.Casual
                            sSymbol = "Casual"
                            PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        Case enumArmholeType.LowArmhole
                            sSymbol = "Casual"
                            PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        Case enumArmholeType.Sleeveless
                            sSymbol = "Sleeveless"
                            PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        Case enumArmholeType.StraightArm
                            sSymbol = "StraightArm"
                            PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    End Select
                End If
            End If
        End If

        ' Main per-style block. A style name with no case here places nothing at this stage and
        ' relies on the shared steps further down.
        Select Case udtStyle.StyleName
            Case "J1100-C"
                ' J1100-C hands its body drawing to GetPeplumDrawing along with the length band,
                ' and it is handled specially again in the dart, side and neckline steps below.
                GetPeplumDrawing(iLength)
            ' The Classic style adds nothing in this block.
            Case "Classic"
            Case "Box"
                sSymbol = "CropTop"
                PlaceDrawingSymbolBP(sSymbol, ptAttach)
            Case "Yoked Swing"
                ' Each band pairs a straight-side flare with its matching hem. The same three
                ' pairs are placed later for any style except J1100-C whose FDarts is 11.
                Select Case iLength
                    Case 1
                        sSymbol = "StraightSideFlaredShort"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "FlaredShortHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)

                    Case 2
                        sSymbol = "StraightSideFlaredKnee"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "FlaredKneeHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)

                    Case 3
                        sSymbol = "StraightSideFlaredLong"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "FlaredLongHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                End Select
            Case "Cape"
                sSymbol = "Cape"
                PlaceDrawingSymbolBP(sSymbol, ptAttach)
                ' Bands are tested from long to short, and Case Else catches band 1, so every Cape
                ' gets one length pair on top of the base Cape symbol.
                Select Case iLength
                    Case 3
                        sSymbol = "CapeLong"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "FlaredLongHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case 2
                        sSymbol = "CapeKnee"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "FlaredKneeHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case Else
                        sSymbol = "CapeShort"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "FlaredShortHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                End Select
            Case "Cropped"
                sSymbol = "CropTop"
                PlaceDrawingSymbolBP(sSymbol, ptAttach)
            Case "Panel Jacket"
                ' The side seam and the short princess panel are always placed. Longer bands add
                ' the further panel and straight segments above them, so band 3 also includes the
                ' knee pieces before its long hem.
                sSymbol = "StraightSideseam"
                PlaceDrawingSymbolBP(sSymbol, ptAttach)
                sSymbol = "PrincessPanel"
                PlaceDrawingSymbolBP(sSymbol, ptAttach)
                sSymbol = "PrincessPanelShort"
                PlaceDrawingSymbolBP(sSymbol, ptAttach)
                Select Case iLength
                    Case 3
                        sSymbol = "PrincessPanelLong"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "PrincessPanelKnee"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "StraightKnee"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "StraightLong"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "StraightLongHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case 2
                        sSymbol = "StraightKnee"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "PrincessPanelKnee"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "StraightKneeHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case 1
                        sSymbol = "StraightShortHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                End Select
            Case "Jeans"
                sSymbol = "JeansJacket"
                PlaceDrawingSymbolBP(sSymbol, ptAttach)
                ' Closure 1, 2 and 3 add the single, double or zip front. Any other closure value
                ' leaves only the base JeansJacket symbol.
                Select Case udtStyle.UClosure
                    Case 1
                        sSymbol = "JeansJacketSng"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case 2
                        sSymbol = "JeansJacketDbl"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case 3
                        sSymbol = "JeansJacketZip"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                End Select
            Case "Bolero"
                sSymbol = "Bolero"
                PlaceDrawingSymbolBP(sSymbol, ptAttach)
            Case "Dolman"
                sSymbol = "Kimono"
                PlaceDrawingSymbolBP(sSymbol, ptAttach)
                sSymbol = "Dolman"
                PlaceDrawingSymbolBP(sSymbol, ptAttach)
            Case "Raglan"
                ' Maps the front neckline to a raglan neck symbol. VNeck and VNeckY share one
                ' symbol, and every neckline not listed, including unknown values, falls back to
                ' RaglanJewelNeck.
                Select Case udtStyle.FNeckline
                    Case enumNeckline.VNeck, enumNeckline.VNeckY
                        sSymbol = "RaglanVNeck"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case enumNeckline.ScoopNeck
                        sSymbol = "RaglanScoopNeck"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case enumNeckline.CvdVNeck
                        sSymbol = "RaglanCurvedVeeNeck"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case enumNeckline.SweetHt
                        sSymbol = "RaglanSweetheartNeck"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case enumNeckline.Square
                        sSymbol = "RaglanSquareNeck"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case enumNeckline.Lapels
                        sSymbol = "RaglanLapelNeck"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case Else
                        sSymbol = "RaglanJewelNeck"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                End Select
            Case "Kimono"
                sSymbol = "Kimono"
                PlaceDrawingSymbolBP(sSymbol, ptAttach)
            Case "Shrug"
                ' Closure 1 and 2 pick the single or double shrug; every other closure value gets
                ' the plain Shrug symbol.
                Select Case udtStyle.UClosure
                    Case 1
                        sSymbol = "SngShrug"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case 2
                        sSymbol = "DblShrug"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case Else
                        sSymbol = "Shrug"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                End Select
            Case "Trench Coat"
                ' A trench coat has only long and knee forms, so bands 1 and 2 both draw the knee
                ' body. The second Select pairs the matching flared hem the same way.
                Select Case iLength
                    Case 3
                        sSymbol = "TrenchCoatLong"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case Else
                        sSymbol = "TrenchCoatKnee"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                End Select
                Select Case iLength
                    Case 3
                        sSymbol = "FlaredLongHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case Else
                        sSymbol = "FlaredKneeHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                End Select
                'Adding sleeve strap if cuff sleeve styles
                If udtStyle.SleeveStyle > 0 And udtStyle.SleeveCuff = 0 And udtStyle.SleeveStyle <> 30 Then
                    sSymbol = "SleeveStrap"
                    PlaceDrawingSymbolBP(sSymbol, ptAttach)
                End If
            Case "Hoodie"
                ' Hoodie draws its own sleeves at the end of this branch. It is left out of both
                ' the later neckline call and the later sleeve call.
                sSymbol = "Hoodie"
                PlaceDrawingSymbolBP(sSymbol, ptAttach)
                sSymbol = "StraightSideseam"
                PlaceDrawingSymbolBP(sSymbol, ptAttach)
                ' Band 3 places the knee segment as well as the long one, because the long drawing
                ' is built from the shorter pieces plus a long hem.
                Select Case iLength
                    Case 3
                        sSymbol = "StraightKnee"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "StraightLong"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "StraightLongHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case 2
                        sSymbol = "StraightKnee"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "StraightKneeHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case Else
                        sSymbol = "StraightShortHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                End Select
                ' This is the only sleeve call for a Hoodie, because the generic sleeve condition
                ' near the end excludes this style.
                GetSleeveDrawing()
            Case "Warm Up"
                ' Uses the same neckline-to-symbol mapping as the Raglan branch, with
                ' RaglanJewelNeck as the fallback.
                Select Case udtStyle.FNeckline
                    Case enumNeckline.VNeck, enumNeckline.VNeckY
                        sSymbol = "RaglanVNeck"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case enumNeckline.ScoopNeck
                        sSymbol = "RaglanScoopNeck"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case enumNeckline.CvdVNeck
                        sSymbol = "RaglanCurvedVeeNeck"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case enumNeckline.SweetHt
                        sSymbol = "RaglanSweetheartNeck"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case enumNeckline.Square
                        sSymbol = "RaglanSquareNeck"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case enumNeckline.Lapels
                        sSymbol = "RaglanLapelNeck"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case Else
                        sSymbol = "RaglanJewelNeck"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                End Select
                ' CasingStyle 0 gives a straight side seam, and 1 gives fitted upper and lower
                ' sides plus a casing. Any other value places no side symbol.
                Select Case udtStyle.CasingStyle
                    Case 0
                        sSymbol = "StraightSideseam"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case 1
                        sSymbol = "FittedUpperSide"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "FittedLowerSide"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "ShirtCasing"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                End Select
                Select Case iLength
                    Case 3
                        sSymbol = "StraightKnee"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "StraightLong"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "StraightLongHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case 2
                        sSymbol = "StraightKnee"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "StraightKneeHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case Else
                        sSymbol = "StraightShortHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                End Select
                ' Warm Up runs the neckline and sleeve helpers here. The neckline block and the
                ' sleeve condition further down both skip Warm Up, so neither helper runs twice.
                GetNecklineDrawing()
                GetSleeveDrawing()
            Case "Asymmetrical"
                Select Case udtStyle.FYoke
                    ' Matches only when FYoke equals bTrue, which is True; otherwise an
                    ' Asymmetrical style places nothing in this block.
                    Case bTrue
                        sSymbol = "Yoked"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                End Select
            Case "Hooded Wrap"
                ' Only band 3 gets the long robe. Bands 1 and 2 both use the knee robe with a knee
                ' hem.
                Select Case iLength
                    Case 3
                        sSymbol = "HoodedRobeLong"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "StraightKnee"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "StraightLong"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "StraightLongHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case Else
                        sSymbol = "HoodedRobeKnee"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "StraightKnee"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "StraightKneeHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                End Select
                'get sleeves drawing if the style has sleeves
                If udtStyle.SleeveStyle > 0 Then GetSleeveDrawing()
            Case "Poncho"
                ' PonchoKnee is placed for every poncho, and band 3 extends it with StraightLong.
                ' Closure 11 suppresses the hem symbol in both cases, which matches the closure 11
                ' test on GetHemShapeDrawing further down.
                sSymbol = "PonchoKnee"
                PlaceDrawingSymbolBP(sSymbol, ptAttach)
                Select Case iLength
                    Case 3
                        sSymbol = "StraightLong"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        If udtStyle.UClosure <> 11 Then
                            sSymbol = "StraightLongHem"
                            PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        End If
                    Case Else
                        If udtStyle.UClosure <> 11 Then
                            sSymbol = "StraightKneeHem"
                            PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        End If
                End Select

            Case "Capelet"
                sSymbol = "Capelet"
                PlaceDrawingSymbolBP(sSymbol, ptAttach)
        End Select

        'Do the common drawing symbol placement for all sleeve and armhole styles (exceptions taken care of during placement)
        If udtStyle.FKickPleat = True Then
            ' iLength is always 1, 2 or 3 by the time it reaches here, so a kick pleat always
            ' places exactly one length variant.
            Select Case iLength
                Case 3
                    sSymbol = "KickPleatLong"
                    PlaceDrawingSymbolBP(sSymbol, ptAttach)
                Case 2
                    sSymbol = "KickPleatKnee"
                    PlaceDrawingSymbolBP(sSymbol, ptAttach)
                Case 1
                    sSymbol = "KickPleatShort"
                    PlaceDrawingSymbolBP(sSymbol, ptAttach)
            End Select
        End If

        ' Dart styles 8, 9, 12 and 13 add a princess pleat line to the side pleat. Style 13 also
        ' matches the second Select, so it gets both the princess and the panel symbols.
        If udtStyle.SideBoxPleat = True Then
            Select Case iLength
                Case 3
                    sSymbol = "SidePleatLong"
                    PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Select Case udtStyle.FDarts
                        Case 8, 9, 12, 13
                            sSymbol = "SidePleatPrincessLong"
                            PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    End Select
                    Select Case udtStyle.FDarts
                        Case 13
                            sSymbol = "SidePleatPanelLong"
                            PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    End Select

                Case 2
                    sSymbol = "SidePleatKnee"
                    PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Select Case udtStyle.FDarts
                        Case 8, 9, 12, 13
                            sSymbol = "SidePleatPrincessKnee"
                            PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    End Select
                    Select Case udtStyle.FDarts
                        Case 13
                            sSymbol = "SidePleatPanelKnee"
                            PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    End Select
                Case 1
                    sSymbol = "SidePleatShort"
                    PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Select Case udtStyle.FDarts
                        Case 8, 9, 12, 13
                            sSymbol = "SidePleatPrincessShort"
                            PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    End Select
                    Select Case udtStyle.FDarts
                        Case 13
                            sSymbol = "SidePleatPanelShort"
                            PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    End Select
            End Select
        End If

        'Get all the front darts for the given style
        'Add code to handle peplum darts
        Select Case udtStyle.StyleName
            Case "J1100-C"
                ' Only the two style codes in this Select get a front-dart helper. Every other
                ' style reaches the next step without one.
                GetPeplumFrontDarts()
            Case "J1101-C"
                GetFrontDartsDrawing()
        End Select

        ' J1100-C skips this whole step because GetPeplumDrawing has already drawn its body.
        If udtStyle.StyleName <> "J1100-C" Then
            ' FDarts 11 replaces the side and hem shape helpers with fixed flared side and hem
            ' pairs chosen by the length band.
            If udtStyle.FDarts = 11 Then
                Select Case iLength
                    Case 1
                        sSymbol = "StraightSideFlaredShort"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "FlaredShortHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case 2
                        sSymbol = "StraightSideFlaredKnee"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "FlaredKneeHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                    Case 3
                        sSymbol = "StraightSideFlaredLong"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                        sSymbol = "FlaredLongHem"
                        PlaceDrawingSymbolBP(sSymbol, ptAttach)
                End Select
            Else
                Select Case udtStyle.StyleName
                    ' Only these style names get the computed side shape. Their hem shape is
                    ' skipped when the hemline treatment text is "Godets" or when the closure is
                    ' 11.
                    Case "J1101-C", "Weskit", "Oversized", "Dolman", "Raglan", "Kimono"
                        GetSideShapeDrawing()

                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            If udtStyle.UClosure <> 11 Then
                                GetHemShapeDrawing()
                            End If
                        End If
                End Select
            End If
        End If


        ' J1100-C always gets the one-button lapel symbol in place of any neckline helper call.
        If udtStyle.StyleName = "J1100-C" Then
            sSymbol = "OneButtonLapel"
            PlaceDrawingSymbolBP(sSymbol, ptAttach)
        Else
            Select Case udtStyle.StyleName
                ' These styles get no GetNecklineDrawing call here; Warm Up has already called it
                ' above. Any style not listed reaches GetNecklineDrawing here.
                Case "Bolero", "Shrug", "Overalapped Shrug", "Hoodie", "Asymmetrical", "Hooded Wrap", "Warm Up"
                Case Else
                    GetNecklineDrawing()
            End Select
        End If


        'use to do hemline treatment drawing here, but really only do hemline treatment drawing with godets
        If udtStyle.HemlineTreatment > 0 Then GetHemlineTreatment()

        'get sleeves drawing if the style has sleeves and its branch above has not drawn them
        If udtStyle.SleeveStyle > 0 And udtStyle.StyleName <> "Hooded Wrap" And udtStyle.StyleName <> "Hoodie" And udtStyle.StyleName <> "Warm Up" Then GetSleeveDrawing()


        'Get any upper pockets or pocket flaps if they exist
        GetUpperPocketDrawing()

        'de-selects all elements before allowing any modification
        bReturnVal = gsDrawFrontCAD.DeSelectAll()

        'Turn back on visiblity of the CAD screen
        gsDrawFrontCAD.Visible = True

        'Zoom out to see the whole combined drawing
        gsDrawFrontCAD.ZoomAllTool()

        ' The back drawing runs only after the front canvas is deselected, shown again and zoomed
        ' to fit.
        Call GetCJacketBackDrawing()

    End Sub
End Module
