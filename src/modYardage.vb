' Measures and annotates a layout in the yardage form's CAD drawing. CurrentLength is the main
' path. CheckPieces finds the largest right-hand X among symbols that reach below Y 0, that value
' becomes udtLayout.FLength, and the rectangle on layer 194 is erased and redrawn at that length.
' Length and width text go on layer 15. The CheckFor functions test whether the drawing or the
' selection holds only symbols.
Option Strict Off
Option Explicit On

Module modYardage
    Private dpP0 As Point2d
    Private TempLength As Double
    Private TextString As String
    Private sMsg As String
    Friend iResetFlag As Integer

    ''' <summary>
    ''' Clears the selection, then scans every item with First/Next. It returns True at the first
    ''' valid item whose kind is not a symbol, and False for an empty drawing or one holding only
    ''' symbols.
    ''' </summary>
    Friend Function CheckForAllBlocksYC() As Boolean
        CheckForAllBlocksYC = False
        Dim lListLayer As Long
        frmYardage.CAD1.DeSelectAll()
        Dim lCurrObj As Long
        Dim lItem As Long
        Dim bValid As Boolean = frmYardage.CAD1.First(lItem)
        Do While bValid
            lCurrObj = frmYardage.CAD1.GetKind(lItem)
            If frmYardage.CAD1.IsValid(lItem) Then
                If lCurrObj <> CADObjectKind.CADSymbolKind Then
                    lListLayer = frmYardage.CAD1.GetLayer(lItem)
                    CheckForAllBlocksYC = True
                    Exit Function
                End If
            End If
            bValid = frmYardage.CAD1.Next(lItem)
        Loop
    End Function
    ''' <summary>
    ''' Walks only the selection. It returns False as soon as a valid non-symbol appears, and True
    ''' if at least one valid symbol was seen and nothing else. An empty selection, or one where no
    ''' item passes IsValid, gives False.
    ''' </summary>
    Friend Function CheckForGrouping() As Boolean
        CheckForGrouping = False
        Dim lItem As Long
        Dim bValid As Boolean

        frmYardage.CAD1.First(lItem)
        bValid = frmYardage.CAD1.FirstSelected(lItem)
        Do While bValid
            Dim lCurrObj As Long = frmYardage.CAD1.GetKind(lItem)
            If frmYardage.CAD1.IsValid(lItem) Then
                If lCurrObj <> CADObjectKind.CADSymbolKind Then
                    CheckForGrouping = False
                    Exit Function
                Else
                    CheckForGrouping = True
                End If
            End If
            bValid = frmYardage.CAD1.NextSelected(lItem)
        Loop
    End Function
    Friend Sub ArrangzalvaNia()
        gActiveCAD.ZoomAllTool()
        Dim dpOldMin As Point2d
        Dim dpOldMax As Point2d
        Call GetCurrentZoomBP(dpOldMin, dpOldMax)
        ' If the extents go below 0 on either axis, everything is moved from start (0, -20) to end
        ' (0, 20), a difference of 40 in Y only. A negative X is not changed by this move.
        If dpOldMin.X < 0 Or dpOldMin.Y < 0 Then
            Dim dpSelStart As Point2d
            dpSelStart.X = 0
            dpSelStart.Y = -20
            Dim dpSelEnd As Point2d
            dpSelEnd.X = 0
            dpSelEnd.Y = 20
            Dim bValid As Boolean = gActiveCAD.SelectAll()
            If gActiveCAD.IsAnythingSelected() Then
                Call MoveSelectedBP(dpSelStart, dpSelEnd)
            End If
        End If
        gActiveCAD.ZoomAllTool()
    End Sub
    Friend Function CheckPieces() As Double
        CheckPieces = 0.0#
        Dim dpBoxMinX As Point2d
        Dim dpBoxMaxX As Point2d
        Dim dMaxX As Double
        Dim lCurrObj As Long
        Dim lItem As Long

        Try
            Dim bValid As Boolean = gActiveCAD.DeSelectAll()
            bValid = gActiveCAD.First(lItem)
            ' Only valid symbols whose extents dip below Y 0 count; for example, ones ending at X
            ' 30 and X 48.5 give 48.5. dMaxX starts at 0, so the result is never negative and is 0
            ' when no such symbol exists.
            Do While bValid
                lCurrObj = gActiveCAD.GetKind(lItem)
                If gActiveCAD.IsValid(lItem) Then
                    If lCurrObj = CADObjectKind.CADSymbolKind Then
                        Call modFunctionCalls.GetEntityExtentsBP(lItem, dpBoxMinX, dpBoxMaxX)
                        If dpBoxMinX.Y < 0.0# Then
                            If dpBoxMaxX.X > dMaxX Then dMaxX = dpBoxMaxX.X
                        End If
                    End If
                End If
                bValid = gActiveCAD.Next(lItem)
            Loop
            udtLayout.MaxX = dMaxX
            CheckPieces = dMaxX
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Exit Function
        End Try
    End Function
    Friend Sub DrawYardageRectangle()
        Dim dpBL As Point2d
        Dim dpBR As Point2d
        Dim dpTR As Point2d
        Dim dpTL As Point2d
        Dim dFW As Double

        ' With SpreadType 1 the drawn width is half of FWidth, so 60 gives 30. Other spread types
        ' use the full width.
        If udtLayout.SpreadType = 1 Then
            dFW = udtLayout.FWidth / 2.0#
        Else
            dFW = udtLayout.FWidth
        End If

        Try
            dpBL.X = 0.0#
            dpBL.Y = 0.0#
            dpBR.X = udtLayout.FLength
            dpBR.Y = 0.0#
            dpTR.X = udtLayout.FLength
            dpTR.Y = -dFW
            dpTL.X = 0.0#
            dpTL.Y = -dFW
            gActiveCAD.SetLayer(-1, 194)
            gActiveCAD.SetColor(-1, System.Drawing.Color.Blue)
            gActiveCAD.SetLineWidth(-1, 2)
            Call AddLineBP(dpTL, dpBL)
            Call AddLineBP(dpBL, dpBR)
            Call AddLineBP(dpTR, dpTL)
            ' The edge at X = FLength is drawn last, thicker and in red. The other three edges are
            ' blue at width 2, so the rectangle spans X 0 to FLength and Y 0 down to -dFW.
            gActiveCAD.SetLineWidth(-1, 3)
            gActiveCAD.SetColor(-1, System.Drawing.Color.Red)
            Call AddLineBP(dpBR, dpTR)
            If udtLayout.SpreadType = 0 Then
                Dim dpLeftTop As Point2d
                Dim dpRightTop As Point2d
                Dim dpLeftBottom As Point2d
                Dim dpRightBottom As Point2d
                ' For SpreadType 0 the top line sits at -TopSelvage and is drawn only when
                ' TopSelvage exceeds BottomSelvage. The bottom line sits at -(dFW -
                ' BottomSelvage); for example, dFW 60 and BottomSelvage 1 give Y -59.
                If udtLayout.TopSelvage > 0 And udtLayout.TopSelvage > udtLayout.BottomSelvage Then
                    dpLeftTop.X = 0.0#
                    dpLeftTop.Y = -udtLayout.TopSelvage
                    dpRightTop.X = udtLayout.FLength
                    dpRightTop.Y = -udtLayout.TopSelvage
                    gActiveCAD.SetLineWidth(-1, 2)
                    gActiveCAD.SetLineType(-1, 18)
                    gActiveCAD.SetColor(-1, System.Drawing.Color.Blue)
                    Call AddLineBP(dpLeftTop, dpRightTop)
                End If
                If udtLayout.BottomSelvage > 0 Then
                    dpLeftBottom.X = 0.0#
                    dpLeftBottom.Y = -(dFW - udtLayout.BottomSelvage)
                    dpRightBottom.X = udtLayout.FLength
                    dpRightBottom.Y = -(dFW - udtLayout.BottomSelvage)
                    gActiveCAD.SetLineWidth(-1, 2)
                    gActiveCAD.SetLineType(-1, 18)
                    gActiveCAD.SetColor(-1, System.Drawing.Color.Blue)
                    Call AddLineBP(dpLeftBottom, dpRightBottom)
                End If
            Else
                Dim dpLeftTop As Point2d
                Dim dpRightTop As Point2d
                ' For other spread types both selvage values are measured from Y 0. Because the
                ' comparisons are strict, at most one line is drawn, and equal values draw
                ' neither.
                If udtLayout.TopSelvage > 0 And udtLayout.TopSelvage > udtLayout.BottomSelvage Then
                    dpLeftTop.X = 0.0#
                    dpLeftTop.Y = -udtLayout.TopSelvage
                    dpRightTop.X = udtLayout.FLength
                    dpRightTop.Y = -udtLayout.TopSelvage
                    gActiveCAD.SetLineWidth(-1, 2)
                    gActiveCAD.SetLineType(-1, 18)
                    gActiveCAD.SetColor(-1, System.Drawing.Color.Blue)
                    Call AddLineBP(dpLeftTop, dpRightTop)
                End If
                If udtLayout.BottomSelvage > 0 And udtLayout.BottomSelvage > udtLayout.TopSelvage Then
                    dpLeftTop.X = 0.0#
                    dpLeftTop.Y = -udtLayout.BottomSelvage
                    dpRightTop.X = udtLayout.FLength
                    dpRightTop.Y = -udtLayout.BottomSelvage
                    gActiveCAD.SetLineWidth(-1, 2)
                    gActiveCAD.SetLineType(-1, 18)
                    gActiveCAD.SetColor(-1, System.Drawing.Color.Blue)
                    Call AddLineBP(dpLeftTop, dpRightTop)
                End If
            End If
            ' Pen settings are reset so later entities are not drawn dashed or thick. Layer 194 is
            ' then locked, and EraseWalls unlocks it before erasing.
            gActiveCAD.SetColor(-1, System.Drawing.Color.Blue)
            gActiveCAD.SetLineWidth(-1, 0)
            gActiveCAD.SetLineType(-1, 0)
            gActiveCAD.ZoomAllTool()
            gActiveCAD.SetLayerLock(194, True)
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Exit Sub
        End Try
    End Sub
    Friend Sub EraseWalls()
        ' The unlock must come before the erase. The layer filter limits SelectAll to layer 194,
        ' and the filter is cleared afterwards so later selections see every layer.
        gActiveCAD.SetLayerLock(194, False)
        gActiveCAD.DeSelectAll()
        Dim bValid As Boolean = gActiveCAD.GetLayerHasData(194)
        If bValid = True Then
            gActiveCAD.SetSelectionFilter(-1, 194, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            gActiveCAD.SelectAll()
            If gActiveCAD.IsAnythingSelected() Then
                gActiveCAD.EraseSelected()
            End If
        End If
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(False)
    End Sub
    Friend Sub EraseText()
        gActiveCAD.DeSelectAll()
        Dim bValid As Boolean = gActiveCAD.GetLayerHasData(15)
        If bValid = True Then
            ' The layer-15 filter is set on frmYardage.CAD1, while selecting and erasing go
            ' through gActiveCAD. Afterwards the filter points at Obj.Layer but is switched off.
            frmYardage.CAD1.SetSelectionFilter(-1, 15, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            gActiveCAD.SelectAll()
            If gActiveCAD.IsAnythingSelected() Then
                gActiveCAD.EraseSelected()
            End If
        End If
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(-1, Obj.Layer, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(False)
    End Sub
    Friend Sub CurrentLength()
        Dim sLength As String = ""

        Try
            udtLayout.MaxX = 0.0#
            udtLayout.MaxX = CheckPieces()
            udtLayout.FLength = udtLayout.MaxX
            ' The first figure is FLength times dUnits. For iUnits 0 the second figure is FLength
            ' / 36, so 72 gives 2. For iUnits 1 it is FLength * dUnits * 0.01, so 100 with dUnits
            ' 2.54 gives 2.54. Any other iUnits leaves the second figure empty.
            Dim sYards As String = CStr(Math.Round((udtLayout.FLength * udtGlobal.dUnits), 2)) & " " & udtGlobal.sUnits
            Select Case udtGlobal.iUnits
                Case 0 'IN
                    sLength = CStr(Math.Round((udtLayout.FLength / 36), 2)) & " " & udtGlobal.sYdUnits
                Case 1 'CM
                    sLength = CStr(Math.Round((udtLayout.FLength * udtGlobal.dUnits * 0.01), 2)) & " " & udtGlobal.sYdUnits
            End Select
            frmYardage.lblCurrLengthIns.Caption = "Length: " & sYards & " / " & sLength
            ' Erasing before redrawing removes the previous rectangle, so only one set of walls
            ' exists at the new length.
            Call EraseWalls()
            Call DrawYardageRectangle()
            Call AddSpreadText()
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Exit Sub
        End Try
    End Sub
    Friend Sub AddYardageText()
        Dim dFW As Double

        If udtLayout.SpreadType = 1 Then
            dFW = udtLayout.FWidth / 2.0#
        Else
            dFW = udtLayout.FWidth
        End If

        Try
            udtLayout.FLength = udtLayout.MaxX
            If frmYardage.CAD1.GetLayerHasData(15) Then
                Call EraseText()
            End If
            frmYardage.CAD1.SetLayer(-1, 15)
            frmYardage.CAD1.SetTextHeight(-1, 1.0#)
            Select Case udtGlobal.iUnits
                Case 0
                    sMsg = "Fabric Length: "
                    ' For iUnits 0 the first figure is FLength unscaled, whereas case 1 multiplies
                    ' by dUnits. If iUnits is neither value, TextString keeps whatever it held
                    ' from the previous call.
                    TextString = (sMsg + CStr(Math.Round(udtLayout.FLength, 2)) & " " & udtGlobal.sUnits)

                    sMsg = "Fabric Length: "
                    TempLength = CDbl(udtLayout.FLength / 36.0#)
                    TextString = TextString + "    " + sMsg + CStr(Math.Round(TempLength, 2)) & " " & udtGlobal.sYdUnits
                Case 1
                    sMsg = "Fabric Length: "
                    TempLength = udtLayout.FLength * udtGlobal.dUnits
                    TextString = (sMsg + CStr(Math.Round(TempLength, 2)) & " " & udtGlobal.sUnits)
                    sMsg = "Fabric Length: "
                    TempLength = Math.Round(udtLayout.FLength * udtGlobal.dUnits * 0.01, 2)
                    TextString = TextString + "    " + sMsg + CStr(TempLength) & " " & udtGlobal.sYdUnits
            End Select

            dpP0.X = 0.0#
            ' The first line starts 2 units beyond the -dFW edge and the width line sits 1.25
            ' lower. For example, dFW 30 places them at Y -32 and Y -33.25.
            dpP0.Y = -(dFW + 2.0#)
            TextString = TextString
            Call AddTextBP(dpP0, TextString)

            TextString = ("Fabric Width: " & CStr(udtLayout.DisplayWidth) & " " & udtGlobal.sUnits)
            dpP0.X = 0.0#
            dpP0.Y = dpP0.Y - 1.25
            TextString = TextString + "    Date:  " + CStr(Today)
            Call AddTextBP(dpP0, TextString)
            frmYardage.CAD1.SetLayer(-1, Obj.Layer)
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Exit Sub
        End Try
    End Sub
    Friend Sub AddSpreadText()
        ' Only SpreadType 1 gets a label: "Foldline" at (1, 1), placed on layer 194 so that
        ' EraseWalls removes it along with the rectangle. gsPieceName is overwritten, and the
        ' current layer is left at 194.
        If udtLayout.SpreadType = 1 Then
            Dim dpP0 As Point2d
            dpP0.X = 1.0#
            dpP0.Y = 1.0#
            gsPieceName = "Foldline"
            frmYardage.CAD1.SetTextAngle(-1, 0.0#)
            frmYardage.CAD1.SetTextHeight(-1, 1.0#)
            frmYardage.CAD1.SetLayer(-1, 194)
            Call AddTextBP(dpP0, gsPieceName)
        End If
    End Sub
End Module
