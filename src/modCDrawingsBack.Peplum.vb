''' <summary>
''' Chooses which named back-view drawing symbols to place for a peplum garment, and places each one
''' through modFunctionCalls.PlaceBackDrawingSymbolBP at the shared point dpP0. GetPeplumBackDrawing
''' works in three stages, in a fixed order. First come the upper-body and waist symbols, chosen
''' from the belted flag, FDarts, the style name, ULength and the midriff style text. Then comes an
''' optional box-pleat symbol, and last the peplum symbols, chosen from the peplum style text and a
''' length code. The module-level SymbolName is overwritten before each call, and dpP0 is read but
''' never assigned here, so it must hold the intended point before the method runs.
''' </summary>
Module modCDrawingsBack

    ''' <summary>
    ''' Scratch holder for the symbol name. Each branch assigns it just before the placement call,
    ''' so after the method it holds the last symbol placed.
    ''' </summary>
    Private SymbolName As String
    ''' <summary>
    ''' Insertion point passed unchanged to every placement call, so all symbols in one run share
    ''' the same point.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    ''' <summary>
    ''' Inside GetPeplumBackDrawing the parameter of the same name shadows this field, so the length
    ''' switches read the argument, not this value.
    ''' </summary>
    Private iLength As Integer

    ''' <summary>
    ''' Callable only from within this module. Going by the symbols each case places, iLength 3 is
    ''' long, 2 is knee and 1 is short. Any other value adds no length-specific symbol, though
    ''' Straight and Petal still place FittedLowerSide.
    ''' </summary>
    Private Sub GetPeplumBackDrawing(ByVal iLength As Integer)
        ' Stage one, belted back: both inner branches place Waistline after their empire symbol,
        ' so every belted back gets a waistline.
        If modStructures.udtStyle.BeltedBack Then
            ' FDarts = 11 picks the blouson variant here and again in the unbelted branch, and it
            ' skips the upper-side and midriff symbols.
            If modStructures.udtStyle.FDarts = 11 Then
                SymbolName = "EmpireBlouson"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Waistline"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Else
                SymbolName = "EmpireWaist"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Waistline"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FittedUpperSide"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' The midriff text is matched as exact strings; any other text, including an empty
                ' one, adds no midriff symbol.
                Select Case modStructures.udtStyleText.MidriffStyle
                    Case "Gathered"
                        SymbolName = "MidriffGathers"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case "Pleated"
                        SymbolName = "MidriffPleats"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case "Cummerbund"
                        SymbolName = "MidriffCummerbund"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            End If
        Else
            ' Unbelted back: only the blouson symbol is placed when FDarts is 11.
            If modStructures.udtStyle.FDarts = 11 Then
                SymbolName = "Blouson"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Else
                ' Style "S1109-C" with FDarts not 11 gets no stage-one symbol at all, while every
                ' other unbelted style gets a waist symbol plus FittedUpperSide.
                If modStructures.udtStyle.StyleName <> "S1109-C" Then
                    ' ULength 3 chooses EmpireWaist instead of Waistline; FittedUpperSide follows
                    ' either way.
                    If modStructures.udtStyle.ULength = 3 Then
                        SymbolName = "EmpireWaist"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "Waistline"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                    SymbolName = "FittedUpperSide"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            End If
        End If

        ' Stage two runs regardless of what stage one placed, and the belted flag picks which
        ' box-pleat symbol to use.
        If modStructures.udtStyle.CbBoxPleat Then
            If modStructures.udtStyle.BeltedBack Then
                SymbolName = "PeplumWaistbandBoxPleat"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Else
                SymbolName = "JewelBoxPleatWaist"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End If
        End If

        ' Stage three: a peplum style text matching no case places no peplum symbol, but stages
        ' one and two have already run.
        Select Case modStructures.udtStyleText.PeplumStyle
            Case "Straight"
                ' Placed before the length check, so it appears even when iLength is outside 1 to
                ' 3.
                SymbolName = "FittedLowerSide"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case iLength
                    ' Longer lengths add symbols: iLength 3 places FittedLowerSide, StraightKnee,
                    ' StraightLong and StraightLongHem (four symbols), while 2 places three and 1
                    ' places two.
                    Case 3
                        SymbolName = "StraightKnee"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "StraightLong"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "StraightLongHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "StraightKnee"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "StraightKneeHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1
                        SymbolName = "StraightShortHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Gathered"
                Select Case iLength
                    Case 3
                        SymbolName = "StraightGatheredLong"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "StraightGatheredKnee"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1
                        SymbolName = "GatheredSkirtShort"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Flounce"
                Select Case iLength
                    Case 3
                        SymbolName = "CircleSkirtLong"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CircleSkirtKnee"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1
                        SymbolName = "CircleSkirtShort"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Graduated"
                Select Case iLength
                    Case 3
                        SymbolName = "GraduatedPeplumLong"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "GraduatedPeplumKnee"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1
                        SymbolName = "GraduatedPeplumShort"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Split"
                ' Split, Handkerchief and Waistband ignore iLength and place the same symbols at
                ' every length.
                SymbolName = "SplitPeplumBack"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Pleats"
                ' Unlike Straight and Petal, FittedLowerSide sits inside each length case, so an
                ' out-of-range iLength places nothing for Pleats.
                Select Case iLength
                    Case 3
                        SymbolName = "FittedLowerSide"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "KnifePleatsLong"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "FittedLowerSide"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "KnifePleatsKnee"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1
                        SymbolName = "FittedLowerSide"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "KnifePleatsPeplum"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Petal"
                ' Petal places exactly the same symbol sequence as Straight for every length.
                SymbolName = "FittedLowerSide"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case iLength
                    Case 3
                        SymbolName = "StraightKnee"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "StraightLong"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "StraightLongHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "StraightKnee"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "StraightKneeHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1
                        SymbolName = "StraightShortHem"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Handkerchief"
                SymbolName = "FittedLowerSide"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "HandkerchiefPeplum"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Waistband"
                ' Waistband places one symbol here; a belted box-pleat style will also have placed
                ' PeplumWaistbandBoxPleat in stage two.
                SymbolName = "PeplumWaistband"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select
    End Sub

End Module
