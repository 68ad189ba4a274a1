' Applies one edit to each selected symbol in the active CAD drawing: a top-to-bottom mirror, a
' left-to-right mirror, a copy, or a rotation. Each routine walks the selection with
' FirstSelected/NextSelected, acts only on items whose kind is CADSymbolKind, and then redraws.
' CopyPattern and RotatePattern also set glCurrUserTool back to saveUserTool.userPointer when they
' finish. Any exception is passed to GeneralError with the routine's name.
Option Strict Off
Option Explicit On

Module modLayoutTools
    Friend Sub FlipYCVertical()
        Dim lCurrObj As Long
        Dim dpScale As Point2d
        Dim bValid As Boolean

        Dim lItem As Long = -1

        Try
            bValid = gActiveCAD.First(lItem)
            bValid = gActiveCAD.FirstSelected(lItem)
            Do While bValid
                lCurrObj = gActiveCAD.GetKind(lItem)
                Select Case lCurrObj
                    Case CADObjectKind.CADSymbolKind
                        bValid = gActiveCAD.GetSymScale(lItem, dpScale.X, dpScale.Y)
                        ' The Y scale toggles between -1 and 1. A symbol read at -1 becomes 1, and
                        ' any other value, such as 1 or 0.5, becomes -1.
                        If dpScale.Y = -1 Then
                            dpScale.Y = 1
                        Else
                            dpScale.Y = -1
                        End If
                        ' X is forced back to 1, so a symbol already mirrored left-to-right loses
                        ' that mirror when it is flipped vertically.
                        dpScale.X = 1
                        SetSymbolScaleBP(lItem, dpScale)
                End Select
                bValid = gActiveCAD.NextSelected(lItem)
            Loop
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    Friend Sub FlipYCHorizontal()
        Dim lCurrObj As Long
        Dim dpScale As Point2d
        Dim bValid As Boolean

        Dim lItem As Long = -1

        Try
            bValid = gActiveCAD.First(lItem)
            bValid = gActiveCAD.FirstSelected(lItem)
            Do While bValid
                lCurrObj = gActiveCAD.GetKind(lItem)
                Select Case lCurrObj
                    Case CADObjectKind.CADSymbolKind
                        bValid = gActiveCAD.GetSymScale(lItem, dpScale.X, dpScale.Y)
                        ' This is the same toggle on X that FlipYCVertical applies to Y. Y is
                        ' reset to 1, which clears any vertical mirror.
                        If dpScale.X = -1 Then
                            dpScale.X = 1
                        Else
                            dpScale.X = -1
                        End If
                        dpScale.Y = 1
                        SetSymbolScaleBP(lItem, dpScale)
                End Select
                bValid = gActiveCAD.NextSelected(lItem)
            Loop
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    Friend Sub CopyPattern()
        Dim lCurrObj As Long
        Dim lItem As Long = -1
        Dim bValid As Boolean
        Dim dpDestPoint As Point2d
        Dim dpSourcePoint As Point2d

        Try
            bValid = gActiveCAD.First(lItem)
            bValid = gActiveCAD.FirstSelected(lItem)
            Do While bValid
                lCurrObj = gActiveCAD.GetKind(lItem)
                bValid = gActiveCAD.ComputeCenter(lItem, dpSourcePoint.X, dpSourcePoint.Y)
                ' The copy target is the item's center shifted 5 drawing units along X with Y
                ' unchanged. For example, a center at (10, -4) gives (15, -4).
                dpDestPoint.X = dpSourcePoint.X + 5.0#
                dpDestPoint.Y = dpSourcePoint.Y
                Select Case lCurrObj
                    Case CADObjectKind.CADSymbolKind
                        CopySelectedBP(dpSourcePoint, dpDestPoint, 1)
                        ' Leaving the loop here means only the first selected symbol drives a
                        ' copy. Selected non-symbols before it have their centers computed but are
                        ' otherwise skipped.
                        Exit Do
                End Select
                bValid = gActiveCAD.NextSelected(lItem)
            Loop
            gActiveCAD.RedrawTool()
            glCurrUserTool = saveUserTool.userPointer
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    Friend Sub RotatePattern(ByVal dAngle As Double)
        Dim lCurrObj As Long
        Dim dCurrAngle As Double
        Dim lItem As Long = -1

        Try
            Dim bValid As Boolean = gActiveCAD.First(lItem)
            bValid = gActiveCAD.FirstSelected(lItem)
            Do While bValid
                lCurrObj = gActiveCAD.GetKind(lItem)
                Select Case lCurrObj
                    Case CADObjectKind.CADSymbolKind
                        dCurrAngle = gActiveCAD.GetSymAngle(lItem)
                        ' dAngle goes through DEG2RAD and is added to the symbol's current angle,
                        ' so repeated calls accumulate rather than set an absolute angle.
                        dCurrAngle = dCurrAngle + DEG2RAD(dAngle)
                        bValid = gActiveCAD.SetSymAngle(lItem, dCurrAngle)
                End Select
                bValid = gActiveCAD.NextSelected(lItem)
            Loop
            gActiveCAD.RedrawTool()
            glCurrUserTool = saveUserTool.userPointer
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
End Module
