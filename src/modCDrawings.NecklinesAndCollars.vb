Imports cyneRia.modEnumerations.enumNeckline
Imports cyneRia.modEnumerations.enumCollarStyle
Imports cyneRia.modEnumerations.enumClosures
Imports cyneRia.modEnumerations.eShawlType
Imports cyneRia.modEnumerations.eNotchType
Imports cyneRia.modEnumerations.eGarmentType
Imports cyneRia.modEnumerations.eULength
Partial Module modCDrawings

    Private Sub GetNecklineDrawing()

        Dim sShape As String
        Dim pInsert As Point2d

        If udtStyle.CollarStyle = CollarNone Then
            Select Case udtStyle.UClosure

                Case ClosureTopButton
                    'TOP BUTTON STYLE DRAWING
                    Select Case udtStyle.FNeckline
                        Case NecklineJewel
                            'start of the 2nd pattern.
                            sShape = "BpJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineBoat
                            'start of the 2nd pattern.
                            sShape = "BpBoat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineScoop
                            'start of the 2nd pattern.
                            sShape = "BpScoop"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineStraight
                            'start of the 2nd pattern.
                            sShape = "BpStraight"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineSabrina
                            'start of the 2nd pattern.
                            sShape = "BpSabrina"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineVee
                    End Select

                Case ClosureDiagonal
                    sShape = "BackJewel"
                    PlaceDrawingSymbolBP(sShape, pInsert)

                    sShape = "JewelForJewel"
                    PlaceDrawingSymbolBP(sShape, pInsert)

                    sShape = "DiagonalJewel"
                    PlaceDrawingSymbolBP(sShape, pInsert)

                    Select Case giGarmentType
                        Case Swimsuit, Leotard
                            Select Case udtStyle.ULength
                                Case 1
                                    sShape = "DiagonalWaist"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case LengthShort, LengthKnee, LengthEmpire
                                    sShape = "DiagonalEmpire"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case 4
                                    sShape = "DiagonalShort"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Dress, OuterWear
                            Select Case udtStyle.StyleName
                                Case "Peplum"
                                    sShape = "DiagonalWaist"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    Select Case iLength
                                        Case 1
                                            'short length
                                            sShape = "DiagonalShort"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            'kneee length
                                            sShape = "DiagonalKnee"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            'long length
                                            sShape = "DiagonalLong"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                            End Select
                        Case Else
                            Select Case iLength
                                Case 1
                                    'short length
                                    sShape = "DiagonalShort"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case 2
                                    'kneee length
                                    sShape = "DiagonalKnee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case 3
                                    'long length
                                    sShape = "DiagonalLong"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                    End Select

                Case ClosureZipperVee
                    Select Case giGarmentType
                        Case Swimsuit, Leotard
                            Select Case udtStyle.ULength
                                Case 1
                                    sShape = "VeeFrontWaist"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case LengthShort, LengthKnee, LengthEmpire
                                    sShape = "VeeFrontEmpire"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case 4
                                    sShape = "VeeFrontDrop"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Dress, OuterWear
                            Select Case udtStyle.StyleName
                                Case "Peplum"
                                    sShape = "VeeFrontWaist"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    Select Case iLength
                                        Case 1
                                            'short length
                                            sShape = "VeeFrontShort"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            'kneee length
                                            sShape = "VeeFrontKnee"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            'long length
                                            sShape = "VeeFrontLong"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                            End Select
                        Case Else
                            Select Case iLength
                                Case 1
                                    'short length
                                    sShape = "VeeFrontShort"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case 2
                                    'kneee length
                                    sShape = "VeeFrontKnee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case 3
                                    'long length
                                    sShape = "VeeFrontLong"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                    End Select

                Case ClosureSingleBtn
                    Select Case udtStyle.FNeckline
                        Case NecklineRevere
                        Case NecklineJeweledVee
                            sShape = "SngJeweledVee"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForJewel"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineJewel, NecklineOffset, NecklineOffsetShoulder
                            'start of the 2nd pattern.
                            sShape = "SngJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForJewel"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineScoop
                            'start of the 2nd pattern.
                            sShape = "SngScoop"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForScoop"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineVee
                            'start of the 2nd pattern.
                            sShape = "SngVNeck"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForVNeck"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineCurvedVee
                            'start of the 2nd pattern.
                            sShape = "SngCurvedVee"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForCurvedVee"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineBoat
                            'start of the 2nd pattern.
                            sShape = "SngBoat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineVeeBoat
                            'start of the 2nd pattern.
                            sShape = "SngVeeBoat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineSweetheart
                            'start of the 2nd pattern.
                            sShape = "SngSweetheart"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSweetheart"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineTaj
                            'start of the 2nd pattern.
                            sShape = "SngTaj"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSweetheart"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineSquare
                            'start of the 2nd pattern.
                            sShape = "SngSquare"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSquare"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineStepped
                            'start of the 2nd pattern.
                            sShape = "SngStepped"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSquare"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineFunnel
                            'start of the 2nd pattern.
                            sShape = "SngFunnel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineBuiltUp
                            'start of the 2nd pattern.
                            sShape = "SngBuiltUp"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineDraped
                            'start of the 2nd pattern.
                            sShape = "DrapedNeck"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineStraight
                            'start of the 2nd pattern.
                            sShape = "SngStraight"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineSabrina
                            'start of the 2nd pattern.
                            sShape = "SngSabrina"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineDiamond
                            'start of the 2nd pattern.
                            sShape = "SngDiamond"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForDiamond"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineHorseshoe
                            'start of the 2nd pattern.
                            sShape = "SngHorseshoe"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineTriangle
                            'start of the 2nd pattern.
                            sShape = "SngTriangle"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForTriangle"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineKeyhole
                            'start of the 2nd pattern.
                            sShape = "SngKeyhole"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForKeyhole"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineLapel
                            'start of the 2nd pattern.
                            sShape = "SngLapel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineShawl
                            Select Case udtStyle.ShawlType
                                Case ShawlRolled
                                    'start of the 2nd pattern.
                                    sShape = "SngShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlWing
                                    'start of the 2nd pattern.
                                    sShape = "SngWingShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlNotch
                                    Select Case udtStyle.NotchType
                                        Case NotchVee
                                            'start of the 2nd pattern.
                                            sShape = "SngVNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchSquare
                                            'start of the 2nd pattern.
                                            sShape = "SngSquareNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchRound
                                            'start of the 2nd pattern.
                                            sShape = "SngRoundNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                Case ShawlScallop
                                    'start of the 2nd pattern.
                                    sShape = "SngScallopedShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                    End Select

                Case ClosureDoubleBtn
                    Select Case udtStyle.FNeckline
                        Case NecklineJeweledVee
                            sShape = "DblJeweledVee"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForJewel"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineJewel, NecklineOffset, NecklineOffsetShoulder
                            'start of the 2nd pattern.
                            sShape = "DblJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForJewel"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineScoop
                            'start of the 2nd pattern.
                            sShape = "DblScoop"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForScoop"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineVee
                            'start of the 2nd pattern.
                            sShape = "DblVNeck"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForVNeck"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineCurvedVee
                            'start of the 2nd pattern.
                            sShape = "DblCurvedVee"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForCurvedVee"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineBoat
                            'start of the 2nd pattern.
                            sShape = "DblBoat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineVeeBoat
                            'start of the 2nd pattern.
                            sShape = "DblVeeBoat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineSweetheart
                            'start of the 2nd pattern.
                            sShape = "DblSweetheart"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSweetheart"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineTaj
                            'start of the 2nd pattern.
                            sShape = "DblTaj"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSweetheart"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineSquare
                            'start of the 2nd pattern.
                            sShape = "DblSquare"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSquare"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineStepped
                            'start of the 2nd pattern.
                            sShape = "DblStepped"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSquare"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineFunnel
                            'start of the 2nd pattern.
                            sShape = "DblFunnel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineBuiltUp
                            'start of the 2nd pattern.
                            sShape = "DblBuiltUp"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineDraped
                            'start of the 2nd pattern.
                            sShape = "DrapedNeck"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineTriangle
                            'start of the 2nd pattern.
                            sShape = "DblTriangle"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForTriangle"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineKeyhole
                            'start of the 2nd pattern.
                            sShape = "DblKeyhole"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForKeyhole"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineStraight
                            'start of the 2nd pattern.
                            sShape = "DblStraight"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineSabrina
                            'start of the 2nd pattern.
                            sShape = "DblSabrina"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineDiamond
                            'start of the 2nd pattern.
                            sShape = "DblDiamond"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForDiamond"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineHorseshoe
                            'start of the 2nd pattern.
                            sShape = "DblHorseshoe"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineLapel
                            'start of the 2nd pattern.
                            sShape = "DblLapel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineShawl
                            Select Case udtStyle.ShawlType
                                Case ShawlRolled
                                    'start of the 2nd pattern.
                                    sShape = "DblShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlWing
                                    'start of the 2nd pattern.
                                    sShape = "DblWingShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlNotch
                                    Select Case udtStyle.NotchType
                                        Case NotchVee
                                            'start of the 2nd pattern.
                                            sShape = "DblVNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchSquare
                                            'start of the 2nd pattern.
                                            sShape = "DblSquareNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchRound
                                            'start of the 2nd pattern.
                                            sShape = "DblRoundNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                Case ShawlScallop
                                    'start of the 2nd pattern.
                                    sShape = "DblScallopedShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                    End Select

                Case ClosureZipper
                    Select Case udtStyle.FNeckline
                        Case NecklineJeweledVee
                            sShape = "ZipJeweledVee"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForJewel"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineJewel, NecklineOffset, NecklineOffsetShoulder
                            'start of the 2nd pattern.
                            sShape = "ZipJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForJewel"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineScoop
                            'start of the 2nd pattern.
                            sShape = "ZipScoop"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForScoop"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineVee
                            'start of the 2nd pattern.
                            sShape = "ZipVNeck"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForVNeck"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineCurvedVee
                            'start of the 2nd pattern.
                            sShape = "ZipCurvedVee"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForCurvedVee"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineBoat
                            'start of the 2nd pattern.
                            sShape = "ZipBoat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineVeeBoat
                            'start of the 2nd pattern.
                            sShape = "ZipVeeBoat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineSweetheart
                            'start of the 2nd pattern.
                            sShape = "ZipSweetheart"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSweetheart"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineTaj
                            'start of the 2nd pattern.
                            sShape = "ZipTaj"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSweetheart"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineSquare
                            'start of the 2nd pattern.
                            sShape = "ZipSquare"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSquare"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineStepped
                            'start of the 2nd pattern.
                            sShape = "ZipStepped"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSquare"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineFunnel
                            'start of the 2nd pattern.
                            sShape = "ZipFunnel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineBuiltUp
                            'start of the 2nd pattern.
                            sShape = "ZipBuiltUp"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineDraped
                            'start of the 2nd pattern.
                            sShape = "DrapedNeck"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineTriangle
                            'start of the 2nd pattern.
                            sShape = "ZipTriangle"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForTriangle"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineKeyhole
                            'start of the 2nd pattern.
                            sShape = "ZipKeyhole"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForKeyhole"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineStraight
                            'start of the 2nd pattern.
                            sShape = "ZipStraight"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineSabrina
                            'start of the 2nd pattern.
                            sShape = "ZipSabrina"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineDiamond
                            'start of the 2nd pattern.
                            sShape = "ZipDiamond"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForDiamond"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineHorseshoe
                            'start of the 2nd pattern.
                            sShape = "ZipHorseshoe"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineLapel
                            'start of the 2nd pattern.
                            sShape = "ZipLapel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineShawl
                            Select Case udtStyle.ShawlType
                                Case ShawlRolled
                                    'start of the 2nd pattern.
                                    sShape = "ZipShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlWing
                                    'start of the 2nd pattern.
                                    sShape = "ZipWingShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlNotch
                                    Select Case udtStyle.NotchType
                                        Case NotchVee
                                            'start of the 2nd pattern.
                                            sShape = "ZipVNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchSquare
                                            'start of the 2nd pattern.
                                            sShape = "ZipSquareNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchRound
                                            'start of the 2nd pattern.
                                            sShape = "ZipRoundNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                Case ShawlScallop
                                    'start of the 2nd pattern.
                                    sShape = "ZipScallopedShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                    End Select

                Case ClosureHidden
                    Select Case udtStyle.FNeckline
                        Case NecklineJeweledVee
                            sShape = "HidJeweledVee"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForJewel"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineJewel, NecklineOffset, NecklineOffsetShoulder
                            'start of the 2nd pattern.
                            sShape = "HidJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForJewel"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineScoop
                            'start of the 2nd pattern.
                            sShape = "HidScoop"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForScoop"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineVee
                            'start of the 2nd pattern.
                            sShape = "HidVNeck"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForVNeck"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineCurvedVee
                            'start of the 2nd pattern.
                            sShape = "HidCurvedVee"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForCurvedVee"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineBoat
                            'start of the 2nd pattern.
                            sShape = "HidBoat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineVeeBoat
                            'start of the 2nd pattern.
                            sShape = "HidVeeBoat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineSweetheart
                            'start of the 2nd pattern.
                            sShape = "HidSweetheart"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSweetheart"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineTaj
                            'start of the 2nd pattern.
                            sShape = "HidTaj"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSweetheart"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineSquare
                            'start of the 2nd pattern.
                            sShape = "HidSquare"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSquare"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineStepped
                            'start of the 2nd pattern.
                            sShape = "HidStepped"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSquare"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineFunnel
                            'start of the 2nd pattern.
                            sShape = "HidFunnel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineBuiltUp
                            'start of the 2nd pattern.
                            sShape = "HidBuiltUp"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineDraped
                            'start of the 2nd pattern.
                            sShape = "DrapedNeck"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineTriangle
                            'start of the 2nd pattern.
                            sShape = "HidTriangle"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForTriangle"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineKeyhole
                            'start of the 2nd pattern.
                            sShape = "HidKeyhole"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForKeyhole"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineStraight
                            'start of the 2nd pattern.
                            sShape = "HidStraight"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineSabrina
                            'start of the 2nd pattern.
                            sShape = "HidSabrina"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineDiamond
                            'start of the 2nd pattern.
                            sShape = "HidDiamond"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForDiamond"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineHorseshoe
                            'start of the 2nd pattern.
                            sShape = "HidHorseshoe"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineLapel
                            'start of the 2nd pattern.
                            sShape = "HidLapel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineShawl
                            Select Case udtStyle.ShawlType
                                Case ShawlRolled
                                    'start of the 2nd pattern.
                                    sShape = "HidShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlWing
                                    'start of the 2nd pattern.
                                    sShape = "HidWingShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlNotch
                                    Select Case udtStyle.NotchType
                                        Case NotchVee
                                            'start of the 2nd pattern.
                                            sShape = "HidVNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchSquare
                                            'start of the 2nd pattern.
                                            sShape = "HidSquareNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchRound
                                            'start of the 2nd pattern.
                                            sShape = "HidRoundNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                Case ShawlScallop
                                    'start of the 2nd pattern.
                                    sShape = "HidScallopedShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                    End Select

                Case ClosureSurplice
                    sShape = "SurpliceNeck"
                    PlaceDrawingSymbolBP(sShape, pInsert)

                Case Else
                    If udtStyle.CFBoxPleat = True Then
                        Select Case udtStyle.StyleName
                            Case "Crop Top", "Cropped"
                                sShape = "JewelBoxPleatWaist"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Else
                                Select Case giGarmentType
                                    Case Swimsuit
                                        If udtStyle.ULength = LengthKnee Then
                                            Select Case iLength
                                                Case 3
                                                    'long length
                                                    sShape = "JewelBoxPleatLong"
                                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                                Case 2
                                                    'kneee length
                                                    sShape = "JewelBoxPleatKnee"
                                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                                Case 1
                                                    'short length
                                                    sShape = "JewelBoxPleatShort"
                                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                            End Select
                                        Else
                                            Select Case iLength
                                                Case 3
                                                    'long length
                                                    sShape = "JewelBoxPleatLong"
                                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                                Case 2
                                                    'kneee length
                                                    sShape = "JewelBoxPleatKnee"
                                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                                Case 1
                                                    'short length
                                                    sShape = "JewelBoxPleatShort"
                                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                            End Select
                                        End If
                                    Case Else
                                        Select Case iLength
                                            Case 3
                                                'long length
                                                sShape = "JewelBoxPleatLong"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                            Case 2
                                                'kneee length
                                                sShape = "JewelBoxPleatKnee"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                            Case 1
                                                'short length
                                                sShape = "JewelBoxPleatShort"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                        End Select
                                End Select
                        End Select

                        If udtStyle.CollarStyle = CollarNone Then
                            Select Case udtStyle.FNeckline
                                'front closures include neckline drawings
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "CfPleatForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineJewel, NecklineOffset, NecklineOffsetShoulder
                                    'OPEN FRONT JEWEL
                                    'start of the 2nd pattern.
                                    sShape = "FOpenJewel"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineScoop
                                    'OPEN FRONT SCOOP
                                    'start of the 2nd pattern.
                                    sShape = "FOpenScoop"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineVee
                                    'OPEN FRONT V NECK
                                    'start of the 2nd pattern.
                                    sShape = "FOpenVNeck"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineCurvedVee
                                    'OPEN FRONT V NECK
                                    'start of the 2nd pattern.
                                    sShape = "FOpenCurvedVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineBoat
                                    'start of the 2nd pattern.
                                    sShape = "FOpenBoat"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineVeeBoat
                                    'start of the 2nd pattern.
                                    sShape = "FOpenVeeBoat"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineSweetheart
                                    'start of the 2nd pattern.
                                    sShape = "FOpenSweetheart"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTaj
                                    'start of the 2nd pattern.
                                    sShape = "FOpenSweetheart"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineSquare
                                    'start of the 2nd pattern.
                                    sShape = "FOpenSquare"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineStepped
                                    'start of the 2nd pattern.
                                    sShape = "FOpenSquare"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineFunnel
                                    'start of the 2nd pattern.
                                    sShape = "FOpenFunnel"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineBuiltUp
                                    'start of the 2nd pattern.
                                    sShape = "FOpenBuiltUp"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineStraight
                                    'start of the 2nd pattern.
                                    sShape = "FOpenStraight"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineSabrina
                                    'start of the 2nd pattern.
                                    sShape = "OpenSabrina"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Else
                            Select Case udtStyle.CollarStyle
                                Case Convertible
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            'start of the 2nd pattern.
                                            sShape = "FOpenConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            'start of the 2nd pattern.
                                            sShape = "FOpenWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            'start of the 2nd pattern.
                                            sShape = "FOpenScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                Case Convertible_BandType
                                    'NEW CONVERTIBLE COLLAR
                                    'start of the 2nd pattern.
                                    sShape = "FOpenConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case DressShirt
                                    'start of the 2nd pattern.
                                    sShape = "FOpenDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Mandarin
                                    'start of the 2nd pattern.
                                    sShape = "FOpenMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case BandCollar
                                    'start of the 2nd pattern.
                                    sShape = "FOpenBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Nehru
                                    'start of the 2nd pattern.
                                    sShape = "FOpenNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Sport
                                    'start of the 2nd pattern.
                                    sShape = "FOpenSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case LadiesWingTip
                                    'start of the 2nd pattern.
                                    sShape = "FOpenWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case enumCollarStyle.KnitBand
                                    'start of the 2nd pattern.
                                    sShape = "FOpenKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case TurtleNeck
                                    'start of the 2nd pattern.
                                    sShape = "BackTurtleNeck"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Tie
                                    'start of the 2nd pattern.
                                    sShape = "FOpenTieCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case enumCollarStyle.WrappedTieCollar
                                    'start of the 2nd pattern.
                                    sShape = "FOpenWrappedTieCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Tab
                                    'start of the 2nd pattern.
                                    sShape = "TabCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case FolkRuffle
                                    'start of the 2nd pattern.
                                    sShape = "FOpenRuffle"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case enumCollarStyle.FlatCollar
                                    'start of the 2nd pattern.
                                    sShape = "FOpenFlat"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case PeterPan
                                    'start of the 2nd pattern.
                                    sShape = "FOpenPeterPan"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case enumCollarStyle.SquareCollar
                                    'start of the 2nd pattern.
                                    sShape = "FOpenSquareCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case enumCollarStyle.FittedHood
                                    'start of the 2nd pattern.
                                    sShape = "FOpenFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case enumCollarStyle.DrapedHood
                                    'start of the 2nd pattern.
                                    sShape = "FOpenHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Ribbing
                                    Select Case udtStyle.FNeckline
                                        Case NecklineJewel
                                            'start of the 2nd pattern.
                                            sShape = "BackJewelRibbing"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NecklineVee, NecklineCurvedVee
                                            'start of the 2nd pattern.
                                            sShape = "BackVNeckRibbing"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case Else
                                            sShape = "FOpenRibbing"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                Case enumCollarStyle.VNeckCollar
                                    'start of the 2nd pattern.
                                    sShape = "FOpenVNeckCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Sailor
                                    'start of the 2nd pattern.
                                    sShape = "FOpenSailor"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case InsetSailor
                                    'start of the 2nd pattern.
                                    sShape = "FOpenSailorInset"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case enumCollarStyle.ItalianCollar
                                    'start of the 2nd pattern.
                                    sShape = "FOpenItalianCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Flounce
                                    Select Case udtStyle.FNeckline
                                        Case NecklineJewel
                                            'start of the 2nd pattern.
                                            sShape = "FOpenJewelFlounce"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case Else
                                            'start of the 2nd pattern.
                                            sShape = "FOpenFlounce"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                Case enumCollarStyle.BellCollar
                                    'start of the 2nd pattern.
                                    sShape = "FOpenBell"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ScoopCollar
                                    'start of the 2nd pattern.
                                    sShape = "FOpenScoopCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case enumCollarStyle.SquareNeckCollar
                                    'start of the 2nd pattern.
                                    sShape = "FOpenSquareNeckCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Darted
                                    'start of the 2nd pattern.
                                    sShape = "FOpenDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Flared
                                    'start of the 2nd pattern.
                                    sShape = "FOpenFlared"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case TriangleDrape
                                    'start of the 2nd pattern.
                                    sShape = "TriangleDrape"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case MockFlat
                                    'start of the 2nd pattern.
                                    sShape = "FOpenMockFlat"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Gathered
                                    'start of the 2nd pattern.
                                    sShape = "FOpenGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case StandFall
                                    'start of the 2nd pattern.
                                    sShape = "FOpenStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        End If
                    End If

                    Select Case udtStyle.FNeckline
                        Case NecklineJeweledVee
                            sShape = "BackJeweledVee"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForJewel"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineJewel, NecklineOffset, NecklineOffsetShoulder, 33
                            sShape = "BackJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForJewel"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineScoop
                            sShape = "BackScoop"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForScoop"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineVee
                            sShape = "BackVNeck"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForVNeck"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineCurvedVee
                            sShape = "BackCurvedVee"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForCurvedVee"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineBoat
                            sShape = "BackBoat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineVeeBoat
                            sShape = "BackVeeBoat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineSweetheart
                            sShape = "BackSweetheart"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSweetheart"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineTaj
                            sShape = "BackTaj"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSweetheart"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineSquare
                            sShape = "BackSquare"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSquare"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineStepped
                            sShape = "BackStepped"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForSquare"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineFunnel
                            sShape = "BackFunnel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineBuiltUp
                            sShape = "BackBuiltUp"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineDraped
                            sShape = "DrapedNeck"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineTriangle
                            sShape = "BackTriangle"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForTriangle"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineKeyhole
                            sShape = "BackKeyhole"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForKeyhole"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineStraight
                            sShape = "BackStraight"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineSabrina
                            sShape = "BackSabrina"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineDiamond
                            sShape = "BackDiamond"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                            If udtStyle.BNeckline = 1 Then
                                sShape = "JewelForDiamond"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            End If
                        Case NecklineHorseshoe
                            sShape = "BackHorseshoe"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case 20
                            sShape = "BackCowl"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case 21
                            sShape = "PleatedCowl"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineLapel
                            sShape = "BackLapel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case NecklineShawl
                            Select Case udtStyle.ShawlType
                                Case ShawlRolled
                                    sShape = "BackShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlWing
                                    sShape = "BackWingShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlNotch
                                    Select Case udtStyle.NotchType
                                        Case NotchVee
                                            sShape = "BackVNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchSquare
                                            sShape = "BackSquareNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchRound
                                            sShape = "BackRoundNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                Case ShawlScallop
                                    sShape = "BackScallopedShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case 14
                            sShape = "WrapNeck"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                    End Select

            End Select

            If udtStyle.FDarts = 7 Then
                GetNecklineExtensionDrawing()
            Else
                Select Case udtStyle.StyleName
                    Case "T1104-C", "Pinafore Vest", "Crop Top", "Cropped", "Tie Front"
                    Case Else
                        GetNecklineExtensionDrawing()
                End Select
            End If

        Else

            Select Case udtStyle.UClosure

                Case ClosureDiagonal
                    Select Case giGarmentType
                        Case Swimsuit, Leotard
                            Select Case udtStyle.ULength
                                Case 1
                                    sShape = "DiagonalWaist"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case LengthShort, LengthKnee, LengthEmpire
                                    sShape = "DiagonalEmpire"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case 4
                                    sShape = "DiagonalShort"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Else
                            Select Case iLength
                                Case 1
                                    'short length
                                    sShape = "DiagonalShort"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case 2
                                    'kneee length
                                    sShape = "DiagonalKnee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case 3
                                    'long length
                                    sShape = "DiagonalLong"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                    End Select

                    Select Case udtStyle.CollarStyle
                        Case Convertible
                            Select Case udtStyle.CollarStyleLine
                                Case 1
                                    'start of the 2nd pattern.
                                    sShape = "DiaConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case 2
                                    'start of the 2nd pattern.
                                    sShape = "DiaWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case 3
                                    'start of the 2nd pattern.
                                    sShape = "DiaScalloped"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Convertible_BandType
                            'start of the 2nd pattern.
                            sShape = "DiaConvertible"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case DressShirt
                            'start of the 2nd pattern.
                            sShape = "DiaDressShirt"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Mandarin
                            'start of the 2nd pattern.
                            sShape = "DiaMandarin"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case BandCollar
                            'start of the 2nd pattern.
                            sShape = "DiaBand"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Nehru
                            'start of the 2nd pattern.
                            sShape = "DiaNehru"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case LadiesWingTip
                            'start of the 2nd pattern.
                            sShape = "DiaWingTip"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.KnitBand
                            'start of the 2nd pattern.
                            sShape = "DiaKnitBand"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case FolkRuffle
                            'start of the 2nd pattern.
                            sShape = "DiaRuffle"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.FlatCollar
                            'start of the 2nd pattern.
                            sShape = "DiaFlat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case PeterPan
                            'start of the 2nd pattern.
                            sShape = "DiaPeterPan"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.SquareCollar
                            'start of the 2nd pattern.
                            sShape = "DiaSquare"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.FittedHood
                            'start of the 2nd pattern.
                            sShape = "DiaFittedHood"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.DrapedHood
                            'start of the 2nd pattern.
                            sShape = "DiaDrapedHood"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Flounce
                            'start of the 2nd pattern.
                            sShape = "DiaFlounce"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Darted
                            'start of the 2nd pattern.
                            sShape = "DiaDarted"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Flared
                            'start of the 2nd pattern.
                            sShape = "DiaFlared"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Gathered
                            'start of the 2nd pattern.
                            sShape = "DiaGathered"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case StandFall
                            'start of the 2nd pattern.
                            sShape = "DiaStandFall"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Else
                            'start of the 2nd pattern.
                            sShape = "SngJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)

                            sShape = "JewelForJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                    End Select

                Case ClosureSingleBtn
                    Select Case udtStyle.CollarStyle
                        Case Convertible
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sShape = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            sShape = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            sShape = "ScallopedJeweledVee"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                    'start of the 2nd pattern.
                                    sShape = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sShape = "BackConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            sShape = "BackWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            sShape = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                    'start of the 2nd pattern.
                                    sShape = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sShape = "BackConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            sShape = "BackWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            sShape = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                    'start of the 2nd pattern.
                                    sShape = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sShape = "BackConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            sShape = "BackWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            sShape = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                    'start of the 2nd pattern.
                                    sShape = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            'start of the 2nd pattern.
                                            sShape = "SngConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            'start of the 2nd pattern.
                                            sShape = "SngWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            'start of the 2nd pattern.
                                            sShape = "SngScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                            End Select
                        Case Convertible_BandType
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    sShape = "ShirtJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    sShape = "BackConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    sShape = "BackConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    sShape = "BackConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    sShape = "SngConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case DressShirt
                            Select Case udtStyle.FNeckline
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "SngDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Mandarin
                            Select Case udtStyle.FNeckline
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "SngMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case BandCollar
                            Select Case udtStyle.FNeckline
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "SngBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Nehru
                            Select Case udtStyle.FNeckline
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "NehruJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "SngNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Sport
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "SportJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "SngSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case LadiesWingTip
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "WingTipJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "SngWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.KnitBand
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "KnitBandJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "SngKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case TurtleNeck
                            'start of the 2nd pattern.
                            sShape = "BackTurtleNeck"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Tie
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "BackTieCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "SngTieCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.WrappedTieCollar
                            'start of the 2nd pattern.
                            sShape = "SngWrappedTieCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Tab
                            'start of the 2nd pattern.
                            sShape = "TabCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case FolkRuffle
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "RuffleJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "SngRuffle"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.FlatCollar
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "FlatJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "SngFlat"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case PeterPan
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "PeterPanJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "SngPeterPan"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.SquareCollar
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "SquareJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "SngSquareCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.FittedHood
                            Select Case udtStyle.FNeckline
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "SngFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.DrapedHood
                            Select Case udtStyle.FNeckline
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "SngHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Ribbing
                            Select Case udtStyle.FNeckline
                                Case NecklineJewel
                                    'start of the 2nd pattern.
                                    sShape = "BackJewelRibbing"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineVee, NecklineCurvedVee
                                    'start of the 2nd pattern.
                                    sShape = "SngVNeckRibbing"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    sShape = "SngRibbing"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.VNeckCollar
                            'start of the 2nd pattern.
                            sShape = "SngVNeckCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Sailor
                            'start of the 2nd pattern.
                            sShape = "SngSailor"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case InsetSailor
                            'start of the 2nd pattern.
                            sShape = "InsetSailor"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.ItalianCollar
                            'start of the 2nd pattern.
                            sShape = "SngItalianCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Flounce
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "FlouncedJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineJewel
                                    'start of the 2nd pattern.
                                    sShape = "SngJewelFlounce"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "SngFlounce"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.BellCollar
                            'start of the 2nd pattern.
                            sShape = "SngBellCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case ScoopCollar
                            'start of the 2nd pattern.
                            sShape = "SngScoopCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.SquareNeckCollar
                            'start of the 2nd pattern.
                            sShape = "SngSquareNeckCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Darted
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "DartedJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    sShape = "SngDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Flared
                            sShape = "SngFlared"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case TriangleDrape
                            'start of the 2nd pattern.
                            sShape = "TriangleDrape"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case MockFlat
                            'start of the 2nd pattern.
                            sShape = "SngMockFlat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Gathered
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "GatheredJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    sShape = "SngGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case StandFall
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "StandFallJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "SngKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "SngStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case ClosureLapel
                            Select Case udtStyle.NotchType
                                Case NotchLapel
                                    sShape = "SngLapel"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case LapelClover
                                    sShape = "SngLapelClover"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case LapelPeaked
                                    sShape = "SngLapelPeaked"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case ClosureShawl
                            Select Case udtStyle.ShawlType
                                Case ShawlRolled
                                    'start of the 2nd pattern.
                                    sShape = "SngShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlWing
                                    'start of the 2nd pattern.
                                    sShape = "SngWingShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlNotch
                                    Select Case udtStyle.NotchType
                                        Case NotchVee
                                            'start of the 2nd pattern.
                                            sShape = "SngVNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchSquare
                                            'start of the 2nd pattern.
                                            sShape = "SngSquareNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchRound
                                            'start of the 2nd pattern.
                                            sShape = "SngRoundNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                Case ShawlScallop
                                    'start of the 2nd pattern.
                                    sShape = "SngScallopedShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case ClosureRevere
                            'start of the 2nd pattern.
                            sShape = "SngRevere"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Else
                            'start of the 2nd pattern.
                            sShape = "SngJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)

                            sShape = "JewelForJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                    End Select

                Case ClosureTopButton
                    Select Case udtStyle.CollarStyle
                        Case Convertible
                            Select Case udtStyle.CollarStyleLine
                                Case 1
                                    'TOP BUTTON CONVERTIBLE COLLAR
                                    'start of the 2nd pattern.
                                    sShape = "BpConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case 2
                                    'start of the 2nd pattern.
                                    sShape = "BpWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case 3
                                    'start of the 2nd pattern.
                                    sShape = "BpScallopedCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Convertible_BandType
                            'NEW CONVERTIBLE COLLAR
                            'start of the 2nd pattern.
                            sShape = "BpConvertible"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case DressShirt
                            'start of the 2nd pattern.
                            sShape = "BpDressShirt"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Mandarin
                            'start of the 2nd pattern.
                            sShape = "BpMandarin"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case BandCollar
                            'start of the 2nd pattern.
                            sShape = "BpBand"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Nehru
                            'start of the 2nd pattern.
                            sShape = "BpNehru"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Sport
                            'start of the 2nd pattern.
                            sShape = "BpSport"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case LadiesWingTip
                            'start of the 2nd pattern.
                            sShape = "BpWingTip"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.KnitBand
                            'start of the 2nd pattern.
                            sShape = "BpKnitBand"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case TurtleNeck
                            'start of the 2nd pattern.
                            sShape = "BackTurtleNeck"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Tie
                            'start of the 2nd pattern.
                            sShape = "BpTieCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.WrappedTieCollar
                            'start of the 2nd pattern.
                            sShape = "BpWrappedTieCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case FolkRuffle
                            'start of the 2nd pattern.
                            sShape = "BpRuffle"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.FlatCollar
                            'start of the 2nd pattern.
                            sShape = "BpFlat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case PeterPan
                            'start of the 2nd pattern.
                            sShape = "BpPeterPan"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.SquareCollar
                            'start of the 2nd pattern.
                            sShape = "BpSquareCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Flounce
                            'start of the 2nd pattern.
                            sShape = "BpJewelFlounce"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.FittedHood
                            'start of the 2nd pattern.
                            sShape = "BpFittedHood"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.DrapedHood
                            'start of the 2nd pattern.
                            sShape = "BpHood"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Ribbing
                            'start of the 2nd pattern.
                            sShape = "BpRibbing"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.BellCollar
                            'start of the 2nd pattern.
                            sShape = "BpBellCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Darted
                            'start of the 2nd pattern.
                            sShape = "BpDarted"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Flared
                            'start of the 2nd pattern.
                            sShape = "BpFlared"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case MockFlat
                            'start of the 2nd pattern.
                            sShape = "BpMockFlat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Gathered
                            'start of the 2nd pattern.
                            sShape = "BpGathered"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case StandFall
                            'start of the 2nd pattern.
                            sShape = "BpStandFall"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Else
                            'start of the 2nd pattern.
                            sShape = "BpJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)

                            sShape = "JewelForJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                    End Select

                Case ClosureDoubleBtn
                    Select Case udtStyle.CollarStyle
                        Case Convertible
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sShape = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            sShape = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            sShape = "ScallopedJeweledVee"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                    'start of the 2nd pattern.
                                    sShape = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sShape = "BackConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            sShape = "BackWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            sShape = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                    'start of the 2nd pattern.
                                    sShape = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sShape = "BackConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            sShape = "BackWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            sShape = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                    'start of the 2nd pattern.
                                    sShape = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sShape = "BackConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            sShape = "BackWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            sShape = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                    'start of the 2nd pattern.
                                    sShape = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            'start of the 2nd pattern.
                                            sShape = "DblConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            'start of the 2nd pattern.
                                            sShape = "DblWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            'start of the 2nd pattern.
                                            sShape = "DblScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                            End Select
                        Case Convertible_BandType
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    sShape = "ShirtJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    sShape = "BackConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    sShape = "BackConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    sShape = "BackConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    sShape = "DblConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case DressShirt
                            Select Case udtStyle.FNeckline
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "DblDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Mandarin
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblJewel"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "DblMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case BandCollar
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "BandJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblJewel"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "DblBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Nehru
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "NehruJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblJewel"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "DblNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Sport
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "SportJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblJewel"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "DblSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case LadiesWingTip
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "WingTipJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "DblWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.KnitBand
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "KnitBandJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "DblKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case TurtleNeck
                            'start of the 2nd pattern.
                            sShape = "BackTurtleNeck"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Tie
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "BackTieCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "DblTieCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.WrappedTieCollar
                            'start of the 2nd pattern.
                            sShape = "DblWrappedTieCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Tab
                            'start of the 2nd pattern.
                            sShape = "TabCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case FolkRuffle
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "RuffleJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "DblRuffle"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.FlatCollar
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "FlatJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "DblFlat"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case PeterPan
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "PeterPanJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "DblPeterPan"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.SquareCollar
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "SquareJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "DblSquareCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.FittedHood
                            Select Case udtStyle.FNeckline
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "DblFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.DrapedHood
                            Select Case udtStyle.FNeckline
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "DblHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Ribbing
                            Select Case udtStyle.FNeckline
                                Case NecklineJewel
                                    'start of the 2nd pattern.
                                    sShape = "BackJewelRibbing"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineVee, NecklineCurvedVee
                                    'start of the 2nd pattern.
                                    sShape = "DblVNeckRibbing"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    sShape = "DblRibbing"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.VNeckCollar
                            'start of the 2nd pattern.
                            sShape = "DblVNeckCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Sailor
                            'start of the 2nd pattern.
                            sShape = "DblSailor"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case InsetSailor
                            'start of the 2nd pattern.
                            sShape = "InsetSailor"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.ItalianCollar
                            'start of the 2nd pattern.
                            sShape = "DblItalianCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Flounce
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "FlouncedJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineJewel
                                    'start of the 2nd pattern.
                                    sShape = "DblJewelFlounce"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "DblFlounce"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.BellCollar
                            'start of the 2nd pattern.
                            sShape = "DblBellCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case ScoopCollar
                            'start of the 2nd pattern.
                            sShape = "DblScoopCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.SquareNeckCollar
                            'start of the 2nd pattern.
                            sShape = "DblSquareNeckCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Darted
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "DartedJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    sShape = "DblDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Flared
                            sShape = "DblFlared"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case TriangleDrape
                            'start of the 2nd pattern.
                            sShape = "TriangleDrape"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case MockFlat
                            'start of the 2nd pattern.
                            sShape = "DblMockFlat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Gathered
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "GatheredJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    sShape = "DblGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case StandFall
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "StandFallJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "DblKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "DblStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case ClosureLapel
                            Select Case udtStyle.NotchType
                                Case NotchLapel
                                    sShape = "DblLapel"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case LapelClover
                                    sShape = "DblLapelClover"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case LapelPeaked
                                    sShape = "DblLapelPeaked"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case ClosureShawl
                            Select Case udtStyle.ShawlType
                                Case ShawlRolled
                                    'start of the 2nd pattern.
                                    sShape = "DblShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlWing
                                    'start of the 2nd pattern.
                                    sShape = "DblWingShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlNotch
                                    Select Case udtStyle.NotchType
                                        Case NotchVee
                                            'start of the 2nd pattern.
                                            sShape = "DblVNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchSquare
                                            'start of the 2nd pattern.
                                            sShape = "DblSquareNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchRound
                                            'start of the 2nd pattern.
                                            sShape = "DblRoundNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                Case ShawlScallop
                                    'start of the 2nd pattern.
                                    sShape = "DblScallopedShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case ClosureRevere
                            'start of the 2nd pattern.
                            sShape = "DblRevere"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Else
                            'start of the 2nd pattern.
                            sShape = "DblJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)

                            sShape = "JewelForJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                    End Select

                Case ClosureZipper
                    Select Case udtStyle.CollarStyle
                        Case Convertible
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            'ZIP DOWN FRONT CONVERTIBLE COLLAR
                                            sShape = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            'ZIP DOWN FRONT CONVERTIBLE COLLAR
                                            sShape = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            'ZIP DOWN FRONT CONVERTIBLE COLLAR
                                            sShape = "ScallopedJeweledVee"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                    'start of the 2nd pattern.
                                    sShape = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sShape = "BackConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            sShape = "BackWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            sShape = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                    'ZIP DOWN FRONT TRIANGLE COLLAR
                                    sShape = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sShape = "BackConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            sShape = "BackWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            sShape = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                    'ZIP DOWN FRONT DIAMOND COLLAR
                                    sShape = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sShape = "BackConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            sShape = "BackWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            sShape = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                    'ZIP DOWN FRONT KEYHOLE COLLAR
                                    sShape = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            'start of the 2nd pattern.
                                            sShape = "ZipConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            'start of the 2nd pattern.
                                            sShape = "ZipWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            'start of the 2nd pattern.
                                            sShape = "ZipScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                            End Select
                        Case Convertible_BandType
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    sShape = "ShirtJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    sShape = "BackConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    sShape = "BackConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    sShape = "BackConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    sShape = "ZipConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case DressShirt
                            Select Case udtStyle.FNeckline
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT TRIANGLE COLLAR
                                    sShape = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT DIAMOND COLLAR
                                    sShape = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT KEYHOLE COLLAR
                                    sShape = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "ZipDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Mandarin
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "ZipJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT TRIANGLE COLLAR
                                    sShape = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT DIAMOND COLLAR
                                    sShape = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT KEYHOLE COLLAR
                                    sShape = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "ZipMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case BandCollar
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "BandJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT JEWELED VEE COLLAR
                                    sShape = "ZipJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT TRIANGLE COLLAR
                                    sShape = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT DIAMOND COLLAR
                                    sShape = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT KEYHOLE COLLAR
                                    sShape = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "ZipBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Nehru
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "NehruJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT JEWELED VEE COLLAR
                                    sShape = "ZipJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT TRIANGLE COLLAR
                                    sShape = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT DIAMOND COLLAR
                                    sShape = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT KEYHOLE COLLAR
                                    sShape = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "ZipNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Sport
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "SportJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT JEWELED VEE COLLAR
                                    sShape = "ZipJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT TRIANGLE COLLAR
                                    sShape = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT DIAMOND COLLAR
                                    sShape = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT KEYHOLE COLLAR
                                    sShape = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "ZipSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case LadiesWingTip
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "WingTipJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT JEWELED VEE COLLAR
                                    sShape = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT TRIANGLE COLLAR
                                    sShape = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT DIAMOND COLLAR
                                    sShape = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT KEYHOLE COLLAR
                                    sShape = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "ZipWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.KnitBand
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "KnitBandJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT JEWELED VEE COLLAR
                                    sShape = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT TRIANGLE COLLAR
                                    sShape = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT DIAMOND COLLAR
                                    sShape = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT KEYHOLE COLLAR
                                    sShape = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "ZipKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case TurtleNeck
                            'start of the 2nd pattern.
                            sShape = "BackTurtleNeck"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Tie
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "BackTieCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT JEWELED VEE COLLAR
                                    sShape = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "ZipTieCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.WrappedTieCollar
                            'start of the 2nd pattern.
                            sShape = "ZipWrappedTieCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Tab
                            'start of the 2nd pattern.
                            sShape = "TabCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case FolkRuffle
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "RuffleJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT JEWELED VEE COLLAR
                                    sShape = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "ZipRuffle"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.FlatCollar
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "FlatJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT JEWELED VEE COLLAR
                                    sShape = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "ZipFlat"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case PeterPan
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "PeterPanJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT JEWELED VEE COLLAR
                                    sShape = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "ZipPeterPan"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.SquareCollar
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "SquareJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT JEWELED VEE COLLAR
                                    sShape = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "ZipSquare"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.FittedHood
                            Select Case udtStyle.FNeckline
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT TRIANGLE COLLAR
                                    sShape = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT DIAMOND COLLAR
                                    sShape = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT KEYHOLE COLLAR
                                    sShape = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "ZipFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.DrapedHood
                            Select Case udtStyle.FNeckline
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT TRIANGLE COLLAR
                                    sShape = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT DIAMOND COLLAR
                                    sShape = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT KEYHOLE COLLAR
                                    sShape = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "ZipHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Ribbing
                            Select Case udtStyle.FNeckline
                                Case NecklineJewel
                                    'start of the 2nd pattern.
                                    sShape = "BackJewelRibbing"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineVee, NecklineCurvedVee
                                    'start of the 2nd pattern.
                                    sShape = "ZipVNeckRibbing"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    sShape = "ZipRibbing"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.VNeckCollar
                            'start of the 2nd pattern.
                            sShape = "ZipVNeckCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Sailor
                            'start of the 2nd pattern.
                            sShape = "ZipSailor"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case InsetSailor
                            'start of the 2nd pattern.
                            sShape = "InsetSailor"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.ItalianCollar
                            'start of the 2nd pattern.
                            sShape = "ZipItalianCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Flounce
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "FlouncedJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineJewel
                                    'start of the 2nd pattern.
                                    sShape = "ZipJewelFlounce"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "ZipFlounce"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.BellCollar
                            'start of the 2nd pattern.
                            sShape = "ZipBellCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case ScoopCollar
                            'start of the 2nd pattern.
                            sShape = "ZipScoopCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.SquareNeckCollar
                            'start of the 2nd pattern.
                            sShape = "ZipSquareNeckCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Darted
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "DartedJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    sShape = "ZipDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Flared
                            sShape = "ZipFlared"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case TriangleDrape
                            'start of the 2nd pattern.
                            sShape = "TriangleDrape"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case MockFlat
                            'start of the 2nd pattern.
                            sShape = "ZipMockFlat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Gathered
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "GatheredJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT JEWELED VEE COLLAR
                                    sShape = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT TRIANGLE COLLAR
                                    sShape = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT DIAMOND COLLAR
                                    sShape = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT KEYHOLE COLLAR
                                    sShape = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    sShape = "ZipGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case StandFall
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "StandFallJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT JEWELED VEE COLLAR
                                    sShape = "ZipForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT TRIANGLE COLLAR
                                    sShape = "ZipTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT DIAMOND COLLAR
                                    sShape = "ZipDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'ZIP DOWN FRONT KEYHOLE COLLAR
                                    sShape = "ZipKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "ZipStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case ClosureLapel
                            Select Case udtStyle.NotchType
                                Case NotchLapel
                                    sShape = "ZipLapel"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case LapelClover
                                    sShape = "ZipLapelClover"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case LapelPeaked
                                    sShape = "ZipLapelPeaked"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case ClosureShawl
                            Select Case udtStyle.ShawlType
                                Case ShawlRolled
                                    'start of the 2nd pattern.
                                    sShape = "ZipShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlWing
                                    'start of the 2nd pattern.
                                    sShape = "ZipWingShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlNotch
                                    Select Case udtStyle.NotchType
                                        Case NotchVee
                                            'start of the 2nd pattern.
                                            sShape = "ZipVNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchSquare
                                            'start of the 2nd pattern.
                                            sShape = "ZipSquareNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchRound
                                            'start of the 2nd pattern.
                                            sShape = "ZipRoundNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                Case ShawlScallop
                                    'start of the 2nd pattern.
                                    sShape = "ZipScallopedShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case ClosureRevere
                            'start of the 2nd pattern.
                            sShape = "ZipRevere"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Else
                            'start of the 2nd pattern.
                            sShape = "ZipJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)

                            sShape = "JewelForJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                    End Select

                Case ClosureHidden
                    Select Case udtStyle.CollarStyle
                        Case Convertible
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            'HID NECKLINE JEWELVEE
                                            sShape = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            'HID NECKLINE JEWELVEE
                                            sShape = "ShirtJeweledVee"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            'HID NECKLINE JEWELVEE
                                            sShape = "ScallopedJeweledVee"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                    'start of the 2nd pattern.
                                    sShape = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sShape = "BackConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            sShape = "BackWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            sShape = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                    'HID TRIANGLE COLLAR
                                    sShape = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sShape = "BackConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            sShape = "BackWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            sShape = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                    'HID DIAMOND COLLAR
                                    sShape = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sShape = "BackConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            sShape = "BackWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            sShape = "BackScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                    'HID KEYHOLE COLLAR
                                    sShape = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    Select Case udtStyle.CollarStyleLine
                                        Case 1
                                            sShape = "HidConvertible"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 2
                                            'start of the 2nd pattern.
                                            sShape = "HidWingTip"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case 3
                                            'start of the 2nd pattern.
                                            sShape = "HidScallopedCollar"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                            End Select
                        Case Convertible_BandType
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    sShape = "ShirtJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    sShape = "BackConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    sShape = "BackConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    sShape = "BackConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    sShape = "HidConvertible"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case DressShirt
                            Select Case udtStyle.FNeckline
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID TRIANGLE COLLAR
                                    sShape = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID DIAMOND COLLAR
                                    sShape = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID KEYHOLE COLLAR
                                    sShape = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "HidDressShirt"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Mandarin
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "MandarinJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID JEWELED VEE
                                    sShape = "HidJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID TRIANGLE COLLAR
                                    sShape = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID DIAMOND COLLAR
                                    sShape = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID KEYHOLE COLLAR
                                    sShape = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "HidMandarin"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case BandCollar
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "BandJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID JEWELED VEE
                                    sShape = "HidJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID TRIANGLE COLLAR
                                    sShape = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID DIAMOND COLLAR
                                    sShape = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID KEYHOLE COLLAR
                                    sShape = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "HidBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Nehru
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "NehruJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID JEWELED VEE
                                    sShape = "HidJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID TRIANGLE COLLAR
                                    sShape = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID DIAMOND COLLAR
                                    sShape = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID KEYHOLE COLLAR
                                    sShape = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "HidNehru"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Sport
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "SportJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID JEWELED VEE
                                    sShape = "HidJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID TRIANGLE COLLAR
                                    sShape = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID DIAMOND COLLAR
                                    sShape = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID KEYHOLE COLLAR
                                    sShape = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "HidSport"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case LadiesWingTip
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "WingTipJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID JEWELED VEE
                                    sShape = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID TRIANGLE COLLAR
                                    sShape = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID DIAMOND COLLAR
                                    sShape = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID KEYHOLE COLLAR
                                    sShape = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "HidWingTip"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.KnitBand
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "KnitBandJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID JEWELED VEE
                                    sShape = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID TRIANGLE COLLAR
                                    sShape = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID DIAMOND COLLAR
                                    sShape = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID KEYHOLE COLLAR
                                    sShape = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "HidKnitBand"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case TurtleNeck
                            'start of the 2nd pattern.
                            sShape = "BackTurtleNeck"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Tie
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "BackTieCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "HidTieCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.WrappedTieCollar
                            'start of the 2nd pattern.
                            sShape = "HidWrappedTieCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Tab
                            'start of the 2nd pattern.
                            sShape = "TabCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case FolkRuffle
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "RuffleJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "HidRuffle"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.FlatCollar
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "FlatJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "HidFlat"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case PeterPan
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "PeterPanJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "HidPeterPan"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.SquareCollar
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "SquareJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "HidSquareCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.FittedHood
                            Select Case udtStyle.FNeckline
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID TRIANGLE COLLAR
                                    sShape = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID DIAMOND COLLAR
                                    sShape = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID KEYHOLE COLLAR
                                    sShape = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "HidFittedHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.DrapedHood
                            Select Case udtStyle.FNeckline
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID TRIANGLE COLLAR
                                    sShape = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID DIAMOND COLLAR
                                    sShape = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    'HID KEYHOLE COLLAR
                                    sShape = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "HidHood"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Ribbing
                            Select Case udtStyle.FNeckline
                                Case NecklineJewel
                                    'start of the 2nd pattern.
                                    sShape = "BackJewelRibbing"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineVee, NecklineCurvedVee
                                    'start of the 2nd pattern.
                                    sShape = "HidVNeckRibbing"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    sShape = "HidRibbing"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.VNeckCollar
                            'start of the 2nd pattern.
                            sShape = "HidVNeckCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Sailor
                            'start of the 2nd pattern.
                            sShape = "HidSailor"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case InsetSailor
                            'start of the 2nd pattern.
                            sShape = "InsetSailor"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.ItalianCollar
                            'start of the 2nd pattern.
                            sShape = "HidItalianCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Flounce
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "FlouncedJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineJewel
                                    'start of the 2nd pattern.
                                    sShape = "HidJewelFlounce"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "HidFlounce"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case enumCollarStyle.BellCollar
                            'start of the 2nd pattern.
                            sShape = "HidBellCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case ScoopCollar
                            'start of the 2nd pattern.
                            sShape = "HidScoopCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case enumCollarStyle.SquareNeckCollar
                            'start of the 2nd pattern.
                            sShape = "HidSquareNeckCollar"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Darted
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "DartedJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    sShape = "HidDarted"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case Flared
                            sShape = "HidFlared"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case TriangleDrape
                            'start of the 2nd pattern.
                            sShape = "TriangleDrape"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case MockFlat
                            'start of the 2nd pattern.
                            sShape = "HidMockFlat"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Gathered
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "GatheredJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    sShape = "HidGathered"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case StandFall
                            Select Case udtStyle.FNeckline
                                Case NecklineJeweledVee
                                    'start of the 2nd pattern.
                                    sShape = "StandFallJeweledVee"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidForJeweled"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineTriangle
                                    'start of the 2nd pattern.
                                    sShape = "BackStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidTriangleForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineDiamond
                                    'start of the 2nd pattern.
                                    sShape = "BackStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidDiamondForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case NecklineKeyhole
                                    'start of the 2nd pattern.
                                    sShape = "BackStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                    sShape = "HidKeyholeForCollar"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case Else
                                    'start of the 2nd pattern.
                                    sShape = "HidStandFall"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case ClosureLapel
                            Select Case udtStyle.NotchType
                                Case NotchLapel
                                    'start of the 2nd pattern.
                                    sShape = "HidLapel"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case LapelClover
                                    'start of the 2nd pattern.
                                    sShape = "HidLapelClover"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case LapelPeaked
                                    'start of the 2nd pattern.
                                    sShape = "HidLapelPeaked"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case ClosureShawl
                            Select Case udtStyle.ShawlType
                                Case ShawlRolled
                                    'start of the 2nd pattern.
                                    sShape = "HidShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlWing
                                    'start of the 2nd pattern.
                                    sShape = "HidWingShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                                Case ShawlNotch
                                    Select Case udtStyle.NotchType
                                        Case NotchVee
                                            'start of the 2nd pattern.
                                            sShape = "HidVNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchSquare
                                            'start of the 2nd pattern.
                                            sShape = "HidSquareNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                        Case NotchRound
                                            'start of the 2nd pattern.
                                            sShape = "HidRoundNotchShawl"
                                            PlaceDrawingSymbolBP(sShape, pInsert)
                                    End Select
                                Case ShawlScallop
                                    'start of the 2nd pattern.
                                    sShape = "HidScallopedShawl"
                                    PlaceDrawingSymbolBP(sShape, pInsert)
                            End Select
                        Case ClosureRevere
                            'start of the 2nd pattern.
                            sShape = "HidRevere"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                        Case Else
                            'start of the 2nd pattern.
                            sShape = "HidJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)

                            sShape = "JewelForJewel"
                            PlaceDrawingSymbolBP(sShape, pInsert)
                    End Select

                Case Else
                    If udtStyle.CFBoxPleat = True Then
                        Select Case iLength
                            Case 3
                                'long length
                                sShape = "JewelBoxPleatLong"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case 2
                                'kneee length
                                sShape = "JewelBoxPleatKnee"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case 1
                                'short length
                                sShape = "JewelBoxPleatShort"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                        End Select

                        Select Case udtStyle.CollarStyle
                            Case Convertible
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        sShape = "ShirtJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        Select Case udtStyle.CollarStyleLine
                                            Case 1
                                                'start of the 2nd pattern.
                                                sShape = "FOpenConvertible"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                            Case 2
                                                'start of the 2nd pattern.
                                                sShape = "FOpenWingTip"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                            Case 3
                                                'start of the 2nd pattern.
                                                sShape = "FOpenScallopedCollar"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                        End Select
                                End Select
                            Case Convertible_BandType
                                'NEW CONVERTIBLE COLLAR
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        sShape = "ShirtJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "FOpenConvertible"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case DressShirt
                                'start of the 2nd pattern.
                                sShape = "FOpenDressShirt"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Mandarin
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        sShape = "MandarinJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "FOpenMandarin"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case BandCollar
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        sShape = "BandJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "FOpenBand"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case Nehru
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        sShape = "NehruJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "FOpenNehru"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case Sport
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        sShape = "SportJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "FOpenSport"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case LadiesWingTip
                                'start of the 2nd pattern.
                                sShape = "FOpenWingTip"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case enumCollarStyle.KnitBand
                                'start of the 2nd pattern.
                                sShape = "FOpenKnitBand"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case TurtleNeck
                                'start of the 2nd pattern.
                                sShape = "FOpenBand"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Tie
                                'start of the 2nd pattern.
                                sShape = "FOpenTieCollar"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case enumCollarStyle.WrappedTieCollar
                                'start of the 2nd pattern.
                                sShape = "BackWrapTieCollar"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Tab
                                'start of the 2nd pattern.
                                sShape = "TabCollar"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case FolkRuffle
                                'start of the 2nd pattern.
                                sShape = "FOpenRuffle"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case enumCollarStyle.FlatCollar
                                'start of the 2nd pattern.
                                sShape = "FOpenFlat"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case PeterPan
                                'start of the 2nd pattern.
                                sShape = "FOpenPeterPan"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case enumCollarStyle.SquareCollar
                                'start of the 2nd pattern.
                                sShape = "FOpenSquareCollar"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case enumCollarStyle.FittedHood
                                'start of the 2nd pattern.
                                sShape = "FOpenFittedHood"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case enumCollarStyle.DrapedHood
                                'start of the 2nd pattern.
                                sShape = "FOpenHood"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Ribbing
                                Select Case udtStyle.FNeckline
                                    Case NecklineJewel
                                        'start of the 2nd pattern.
                                        sShape = "BackJewelRibbing"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineVee, NecklineCurvedVee
                                        'start of the 2nd pattern.
                                        sShape = "BackVNeckRibbing"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        sShape = "FOpenRibbing"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case enumCollarStyle.VNeckCollar
                                'start of the 2nd pattern.
                                sShape = "FOpenVNeckCollar"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Sailor
                                'start of the 2nd pattern.
                                sShape = "FOpenSailor"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case InsetSailor
                                'start of the 2nd pattern.
                                sShape = "FOpenSailorInset"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case enumCollarStyle.ItalianCollar
                                'start of the 2nd pattern.
                                sShape = "FOpenItalianCollar"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Flounce
                                Select Case udtStyle.FNeckline
                                    Case NecklineJewel
                                        'start of the 2nd pattern.
                                        sShape = "FOpenJewelFlounce"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "FOpenFlounce"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case enumCollarStyle.BellCollar
                                'start of the 2nd pattern.
                                sShape = "FOpenBell"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case ScoopCollar
                                'start of the 2nd pattern.
                                sShape = "FOpenScoopCollar"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case enumCollarStyle.SquareNeckCollar
                                'start of the 2nd pattern.
                                sShape = "FOpenSquareNeckCollar"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Darted
                                'start of the 2nd pattern.
                                sShape = "FOpenDarted"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Flared
                                'start of the 2nd pattern.
                                sShape = "FOpenFlared"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case TriangleDrape
                                'start of the 2nd pattern.
                                sShape = "TriangleDrape"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case MockFlat
                                'start of the 2nd pattern.
                                sShape = "FOpenMockFlat"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Gathered
                                'start of the 2nd pattern.
                                sShape = "FOpenGathered"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case StandFall
                                'start of the 2nd pattern.
                                sShape = "FOpenStandFall"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                        End Select
                    Else
                        Select Case udtStyle.CollarStyle
                            Case Convertible
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        Select Case udtStyle.CollarStyleLine
                                            Case 1
                                                sShape = "ShirtJeweledVee"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                            Case 2
                                                sShape = "ShirtJeweledVee"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                            Case 3
                                                sShape = "ScallopedJeweledVee"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                        End Select
                                        'start of the 2nd pattern.
                                        sShape = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineTriangle
                                        Select Case udtStyle.CollarStyleLine
                                            Case 1
                                                sShape = "BackConvertible"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                            Case 2
                                                sShape = "BackWingTip"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                            Case 3
                                                sShape = "BackScallopedCollar"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                        End Select
                                        'start of the 2nd pattern.
                                        sShape = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineDiamond
                                        Select Case udtStyle.CollarStyleLine
                                            Case 1
                                                sShape = "BackConvertible"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                            Case 2
                                                sShape = "BackWingTip"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                            Case 3
                                                sShape = "BackScallopedCollar"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                        End Select
                                        'start of the 2nd pattern.
                                        sShape = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineKeyhole
                                        Select Case udtStyle.CollarStyleLine
                                            Case 1
                                                sShape = "BackConvertible"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                            Case 2
                                                sShape = "BackWingTip"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                            Case 3
                                                sShape = "BackScallopedCollar"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                        End Select
                                        'start of the 2nd pattern.
                                        sShape = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        Select Case udtStyle.CollarStyleLine
                                            Case 1
                                                'start of the 2nd pattern.
                                                sShape = "BackConvertible"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                            Case 2
                                                'start of the 2nd pattern.
                                                sShape = "BackWingTip"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                            Case 3
                                                'start of the 2nd pattern.
                                                sShape = "BackScallopedCollar"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                        End Select
                                End Select
                            Case Convertible_BandType
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        sShape = "ShirtJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineTriangle
                                        sShape = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackConvertible"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineDiamond
                                        sShape = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackConvertible"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineKeyhole
                                        sShape = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackConvertible"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        sShape = "BackConvertible"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case DressShirt
                                'start of the 2nd pattern.
                                sShape = "BackDressShirt"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                                Select Case udtStyle.FNeckline
                                    Case NecklineTriangle
                                        'start of the 2nd pattern.
                                        sShape = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineDiamond
                                        'start of the 2nd pattern.
                                        sShape = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineKeyhole
                                        'start of the 2nd pattern.
                                        sShape = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case Mandarin
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        'start of the 2nd pattern.
                                        sShape = "MandarinJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineTriangle
                                        'start of the 2nd pattern.
                                        sShape = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackMandarin"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineDiamond
                                        'start of the 2nd pattern.
                                        sShape = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackMandarin"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineKeyhole
                                        'start of the 2nd pattern.
                                        sShape = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackMandarin"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "BackMandarin"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case BandCollar
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        'start of the 2nd pattern.
                                        sShape = "BandJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineTriangle
                                        'start of the 2nd pattern.
                                        sShape = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackBand"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineDiamond
                                        'start of the 2nd pattern.
                                        sShape = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackBand"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineKeyhole
                                        'start of the 2nd pattern.
                                        sShape = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackBand"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "BackBand"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case Nehru
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        'start of the 2nd pattern.
                                        sShape = "NehruJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineTriangle
                                        'start of the 2nd pattern.
                                        sShape = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackNehru"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineDiamond
                                        'start of the 2nd pattern.
                                        sShape = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackNehru"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineKeyhole
                                        'start of the 2nd pattern.
                                        sShape = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackNehru"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "BackNehru"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case Sport
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        'start of the 2nd pattern.
                                        sShape = "SportJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineTriangle
                                        'start of the 2nd pattern.
                                        sShape = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackSport"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineDiamond
                                        'start of the 2nd pattern.
                                        sShape = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackSport"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineKeyhole
                                        'start of the 2nd pattern.
                                        sShape = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackSport"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "BackSport"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case LadiesWingTip
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        'start of the 2nd pattern.
                                        sShape = "WingTipJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineTriangle
                                        'start of the 2nd pattern.
                                        sShape = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackWingTip"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineDiamond
                                        'start of the 2nd pattern.
                                        sShape = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackWingTip"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineKeyhole
                                        'start of the 2nd pattern.
                                        sShape = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackWingTip"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "BackWingTip"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case enumCollarStyle.KnitBand
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        'start of the 2nd pattern.
                                        sShape = "KnitBandJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineTriangle
                                        'start of the 2nd pattern.
                                        sShape = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackKnitBand"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineDiamond
                                        'start of the 2nd pattern.
                                        sShape = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackKnitBand"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineKeyhole
                                        'start of the 2nd pattern.
                                        sShape = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackKnitBand"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "BackKnitBand"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case TurtleNeck
                                'start of the 2nd pattern.
                                sShape = "BackTurtleNeck"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Tie
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        'start of the 2nd pattern.
                                        sShape = "BackTieCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "BackTieCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case enumCollarStyle.WrappedTieCollar
                                'start of the 2nd pattern.
                                sShape = "BackWrapTieCollar"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Tab
                                'start of the 2nd pattern.
                                sShape = "TabCollar"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case FolkRuffle
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        'start of the 2nd pattern.
                                        sShape = "RuffleJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "BackRuffle"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case enumCollarStyle.FlatCollar
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        'start of the 2nd pattern.
                                        sShape = "FlatJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "BackFlat"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case PeterPan
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        'start of the 2nd pattern.
                                        sShape = "PeterPanJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "BackPeterPan"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case enumCollarStyle.SquareCollar
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        'start of the 2nd pattern.
                                        sShape = "SquareJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "BackSquareCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case enumCollarStyle.FittedHood
                                'start of the 2nd pattern.
                                sShape = "BackFittedHood"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                                Select Case udtStyle.FNeckline
                                    Case NecklineTriangle
                                        'start of the 2nd pattern.
                                        sShape = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineDiamond
                                        'start of the 2nd pattern.
                                        sShape = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineKeyhole
                                        'start of the 2nd pattern.
                                        sShape = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case enumCollarStyle.DrapedHood
                                'start of the 2nd pattern.
                                sShape = "BackHood"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                                Select Case udtStyle.FNeckline
                                    Case NecklineTriangle
                                        'start of the 2nd pattern.
                                        sShape = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineDiamond
                                        'start of the 2nd pattern.
                                        sShape = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineKeyhole
                                        'start of the 2nd pattern.
                                        sShape = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case Ribbing
                                Select Case udtStyle.FNeckline
                                    Case NecklineJewel
                                        'start of the 2nd pattern.
                                        sShape = "BackJewelRibbing"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineVee, NecklineCurvedVee
                                        'start of the 2nd pattern.
                                        sShape = "BackVNeckRibbing"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        sShape = "BackRibbing"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case enumCollarStyle.VNeckCollar
                                'start of the 2nd pattern.
                                sShape = "BackVNeckCollar"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Sailor
                                'start of the 2nd pattern.
                                sShape = "BackSailor"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case InsetSailor
                                'start of the 2nd pattern.
                                sShape = "InsetSailor"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case enumCollarStyle.ItalianCollar
                                'start of the 2nd pattern.
                                sShape = "BackItalianCollar"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Flounce
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        'start of the 2nd pattern.
                                        sShape = "FlouncedJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineJewel
                                        'start of the 2nd pattern.
                                        sShape = "BackJewelFlounce"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "BackFlounce"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case enumCollarStyle.BellCollar
                                'start of the 2nd pattern.
                                sShape = "BackBellCollar"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case ScoopCollar
                                'start of the 2nd pattern.
                                sShape = "BackScoopCollar"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case enumCollarStyle.SquareNeckCollar
                                'start of the 2nd pattern.
                                sShape = "BackSquareNeckCollar"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Darted
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        'start of the 2nd pattern.
                                        sShape = "DartedJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineTriangle
                                        'start of the 2nd pattern.
                                        sShape = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackDarted"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineDiamond
                                        'start of the 2nd pattern.
                                        sShape = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackDarted"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineKeyhole
                                        'start of the 2nd pattern.
                                        sShape = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackDarted"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        sShape = "BackDarted"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case InsetCowl
                                'start of the 2nd pattern.
                                sShape = "InsetCowl"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Flared
                                'start of the 2nd pattern.
                                sShape = "BackFlared"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case TriangleDrape
                                'start of the 2nd pattern.
                                sShape = "TriangleDrape"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case MockFlat
                                'start of the 2nd pattern.
                                sShape = "BackMockFlat"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Gathered
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        'start of the 2nd pattern.
                                        sShape = "GatheredJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineTriangle
                                        'start of the 2nd pattern.
                                        sShape = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackGathered"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineDiamond
                                        'start of the 2nd pattern.
                                        sShape = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackGathered"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineKeyhole
                                        'start of the 2nd pattern.
                                        sShape = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackGathered"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "BackGathered"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case StandFall
                                Select Case udtStyle.FNeckline
                                    Case NecklineJeweledVee
                                        'start of the 2nd pattern.
                                        sShape = "StandFallJeweledVee"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackForJeweled"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineTriangle
                                        'start of the 2nd pattern.
                                        sShape = "BackTriangleForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackStandFall"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineDiamond
                                        'start of the 2nd pattern.
                                        sShape = "BackDiamondForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackStandFall"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case NecklineKeyhole
                                        'start of the 2nd pattern.
                                        sShape = "BackKeyholeForCollar"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                        sShape = "BackStandFall"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case Else
                                        'start of the 2nd pattern.
                                        sShape = "BackStandFall"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case ClosureLapel
                                Select Case udtStyle.NotchType
                                    Case NotchLapel
                                        'start of the 2nd pattern.
                                        sShape = "BackLapel"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case LapelClover
                                        'start of the 2nd pattern.
                                        sShape = "BackLapelClover"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case LapelPeaked
                                        'start of the 2nd pattern.
                                        sShape = "BackLapelPeaked"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case ClosureShawl
                                Select Case udtStyle.ShawlType
                                    Case ShawlRolled
                                        'start of the 2nd pattern.
                                        sShape = "BackShawl"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case ShawlWing
                                        'start of the 2nd pattern.
                                        sShape = "BackWingShawl"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case ShawlNotch
                                        Select Case udtStyle.NotchType
                                            Case NotchVee
                                                'start of the 2nd pattern.
                                                sShape = "BackVNotchShawl"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                            Case NotchSquare
                                                'start of the 2nd pattern.
                                                sShape = "BackSquareNotchShawl"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                            Case NotchRound
                                                'start of the 2nd pattern.
                                                sShape = "BackRoundNotchShawl"
                                                PlaceDrawingSymbolBP(sShape, pInsert)
                                        End Select
                                    Case ShawlScallop
                                        'start of the 2nd pattern.
                                        sShape = "BackScallopedShawl"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case ClosureRevere
                                'start of the 2nd pattern.
                                sShape = "BackRevere"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                            Case Else
                                'start of the 2nd pattern.
                                sShape = "BackJewel"
                                PlaceDrawingSymbolBP(sShape, pInsert)

                                sShape = "JewelForJewel"
                                PlaceDrawingSymbolBP(sShape, pInsert)
                        End Select
                    End If
            End Select
        End If

        Select Case giGarmentType
            Case Dress
                Select Case udtStyle.StyleName
                    Case "Peplum" 'SP-2887
                        If udtStyleText.PeplumStyle <> "Waistband" Then
                            GetNecklineExtensionDrawing()
                        End If
                    Case "Tie Front", "T1104-C", "Crop Top", "Pinafore Vest"
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 0, ClosureDiagonal
                            Case Else
                                Select Case udtStyle.CollarStyle
                                    Case TriangleDrape
                                    Case Else
                                        GetNecklineExtensionDrawing()
                                End Select
                        End Select
                End Select
            Case Body
                GetNecklineExtensionDrawing()
            Case Leotard
                If udtStyle.UClosure <> ClosureDiagonal Then
                    GetNecklineExtensionDrawing()
                End If
            Case Swimsuit
                Select Case udtStyle.ULength
                    Case 4
                        Select Case udtStyle.LStyle
                            Case enumSkirtStyle.PantyButtDart ' second pattern only
                                Select Case udtStyle.UClosure
                                    Case ClosureSingleBtn
                                        sShape = "SngExtension"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case ClosureDoubleBtn
                                        sShape = "DblExtension"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case ClosureZipper
                                        sShape = "ZipperExtension"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                    Case ClosureHidden
                                        sShape = "HidExtension"
                                        PlaceDrawingSymbolBP(sShape, pInsert)
                                End Select
                            Case Else ' first pattern only
                                If Not (udtStyle.UClosure = ClosureDiagonal) And Not (udtStyle.UClosure = ClosureZipperVee) Then
                                    GetNecklineExtensionDrawing()
                                End If
                        End Select
                    Case Else
                        If Not (udtStyle.UClosure = ClosureDiagonal) And Not (udtStyle.UClosure = ClosureZipperVee) Then
                            GetNecklineExtensionDrawing()
                        End If
                End Select
            Case RompersOveralls
                If udtStyle.UClosure <> ClosureDiagonal Then
                    GetNecklineExtensionDrawing()
                End If
            Case OuterWear
                Select Case udtStyle.StyleName
                    Case "Box", "Cropped", "Jeans", "Capelet"
                    Case "Peplum" 'SP-2887
                        If udtStyleText.PeplumStyle <> "Waistband" Then
                            GetNecklineExtensionDrawing()
                        End If
                    Case Else
                        If udtStyle.UClosure <> ClosureDiagonal Then
                            GetNecklineExtensionDrawing()
                        End If
                End Select
        End Select
    End Sub

End Module
