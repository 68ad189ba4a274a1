' Wraps calls on the CAD control so the rest of the program can pass Point2d values instead of
' separate X and Y numbers. Most wrappers forward to gActiveCAD, unpacking each point into its
' coordinates in the order the call takes, and output points are filled by passing their X and Y
' fields. LocatePtArc and FindArcInt instead call CADEngine.NET.CADControl and are the only
' routines here that catch exceptions, reporting them through GeneralError, which shows a dialog.
' Every other wrapper lets exceptions reach its caller. PtIntersect is a pure helper comparing
' coordinates within a fixed tolerance.
Imports cyneRia.modLayerConstants

Module modFunctionCalls
    Friend Sub LocatePtArc(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal Distance As Double, ByRef ReturnPt As Point2d)

        ' locates a point along an arc from the startpoint of the arc plus a length
        'Conditions - Arc is specified by its three points and direction is counter clockwise

        Try
            ' dpP0 is passed twice, as the arc's start and as the point to measure from, so
            ' Distance is measured along the arc from its first point.
            Call CADEngine.NET.CADControl.LocatePointAlongAnArc(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP0.X, dpP0.Y, Distance, ReturnPt.X, ReturnPt.Y)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub FindArcInt(ByVal LinePt1 As Point2d, ByVal LinePt2 As Point2d, ByVal ArcPt1 As Point2d, ByVal ArcPt2 As Point2d, ByVal ArcPt3 As Point2d, ByRef Int1 As Point2d, ByRef Int2 As Point2d, ByRef iReturnVal As Long)

        ' checks for intersection between line and an arc
        'iReturnVal
        'Returns the number of intersections found

        Try
            ' The result is the intersection count; if the call throws, iReturnVal keeps whatever
            ' value the caller passed in, so callers should initialise it.
            iReturnVal = CADEngine.NET.CADControl.ComputeLineArcIntersection(LinePt1.X, LinePt1.Y, LinePt2.X, LinePt2.Y, ArcPt1.X, ArcPt1.Y, ArcPt2.X, ArcPt2.Y, ArcPt3.X, ArcPt3.Y, Int1.X, Int1.Y, Int2.X, Int2.Y)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' The Add wrappers return no entity handle, so a caller that needs it must ask the control
    ''' afterwards, as AddTextBP does with Last.
    ''' </summary>
    Friend Sub AddLineBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Call gActiveCAD.AddLine(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)

    End Sub

    Friend Sub AddPointBP(ByVal dpP0 As Point2d)
        Call gActiveCAD.AddPoint(dpP0.X, dpP0.Y)
    End Sub

    Friend Sub AddArcBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        Call gActiveCAD.AddArc(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y)
    End Sub

    Friend Sub AddCircleBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Call gActiveCAD.AddCircle(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    Friend Sub AddParabolaBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        Call gActiveCAD.AddParabola(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y)
    End Sub

    Friend Sub AddSymbolBP(ByVal SymName As String, ByVal CenterPoint As Point2d)
        Call gActiveCAD.AddSymbol(SymName, CenterPoint.X, CenterPoint.Y)
    End Sub

    Friend Sub AddTextBP(ByVal dpP0 As Point2d, ByVal TextString As String)
        'Reset to marking color - General Tool color limited to graphic layers
        Dim lEHandle As Long
        With gActiveCAD
            Call .AddText(dpP0.X, dpP0.Y, TextString)
            ' Last fetches the handle of the most recently added entity, so it must follow AddText
            ' directly to pick up the new text before its colour is set to colMarking.
            Call .Last(lEHandle)
            Call .SetCurrentEntity(lEHandle)
            Call .SetColor(lEHandle, colMarking)
        End With

    End Sub

    ''' <summary>
    ''' Unlike AddTextBP, this neither recolours the new text nor makes it the current entity.
    ''' </summary>
    Friend Sub AddDesignTextBP(ByVal dpP0 As Point2d, ByVal TextString As String)
        With gActiveCAD
            Call .AddText(dpP0.X, dpP0.Y, TextString)
        End With

    End Sub


    Friend Sub AlignSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal dpP3 As Point2d)
        Call gActiveCAD.AlignSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP3.X, dpP3.Y)
    End Sub

    Friend Function BreakEntityBP(ByVal EHandle As Long, ByVal dpP0 As Point2d, ByVal dpP1 As Point2d) As Boolean
        Return gActiveCAD.BreakEntity(EHandle, dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Function

    Friend Sub CopySelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal NumCopies As Integer)
        Call gActiveCAD.CopySelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, NumCopies)
    End Sub

    Friend Sub DuplicateWithTransformBP(ByVal EHandle As Long, ByVal dpTrans As Point2d, ByVal dpScale As Point2d, ByVal Rotation As Double)
        Call gActiveCAD.DuplicateEntityWithTransform(EHandle, dpTrans.X, dpTrans.Y, dpScale.X, dpScale.Y, Rotation)
    End Sub

    Friend Sub GetEntityExtentsBP(ByVal EHandle As Long, ByRef dpMin As Point2d, ByRef dpMax As Point2d)
        Call gActiveCAD.GetEntityExtents(EHandle, dpMin.X, dpMin.Y, dpMax.X, dpMax.Y)
    End Sub

    Friend Function FindEntityBP(ByRef dpP0 As Point2d) As Long
        Return gActiveCAD.FindEntity(dpP0.X, dpP0.Y)
    End Function

    Friend Sub GetArcDataBP(ByRef ArcCenterPoint As Point2d, ByRef ArcRadius As Double, ByRef ArcStartAngle As Double, ByRef ArcSpanAngle As Double)

        ' The arc read is the one whose handle is in the global glEHandle0, not a parameter, so
        ' that global must hold the arc's handle before this is called.
        Call gActiveCAD.GetArcData(glEHandle0, ArcCenterPoint.X, ArcCenterPoint.Y, ArcRadius, ArcStartAngle, ArcSpanAngle)

    End Sub

    Friend Sub GetCurrentZoomBP(ByRef MinWin As Point2d, ByRef MaxWin As Point2d)
        Call gActiveCAD.GetCurrentZoom(MinWin.X, MinWin.Y, MaxWin.X, MaxWin.Y)
    End Sub

    Friend Sub GetPointBP(ByVal EHandle As Long, ByRef Index As Integer, ByRef dpP0 As Point2d)
        Call gActiveCAD.GetPoint(EHandle, Index, dpP0.X, dpP0.Y)
    End Sub

    ''' <summary>
    ''' Works from an entity handle; LocatePtLine and LocatePtArc do the same for a line or an arc
    ''' given by points.
    ''' </summary>
    Friend Sub LocatePt(ByVal EHandle As Long, ByVal StartPt As Point2d, ByVal dDistance As Double, ByRef dpReturn As Point2d)

        'see also FromEntityToPoint helper function
        Call gActiveCAD.LocatePointAlongAnEntity(EHandle, StartPt.X, StartPt.Y, dDistance, dpReturn.X, dpReturn.Y)

    End Sub

    Friend Sub LocatePtLine(ByVal StartPt As Point2d, ByVal EndPoint As Point2d, ByVal dDistance As Double, ByRef dpReturn As Point2d)

        'see also FromEntityToPoint helper function
        Dim iReturn As Long 'use to consume return value
        ' StartPt serves both as the line's first end and as the point to measure from; the call's
        ' return value is stored and not used.
        iReturn = gActiveCAD.LocatePointAlongALine(StartPt.X, StartPt.Y, EndPoint.X, EndPoint.Y, StartPt.X, StartPt.Y, dDistance, dpReturn.X, dpReturn.Y)

    End Sub

    Friend Sub MirrorSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal MakeCopy As Boolean)
        Call gActiveCAD.MirrorSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, MakeCopy)
    End Sub

    Friend Sub MoveSelectedBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Call gActiveCAD.MoveSelected(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    ''' <summary>
    ''' Each axis is checked separately with a strict 0.01 bound, so the match area is a square, not
    ''' a circle; e.g. (5.005, 3.0) against (5.0, 3.0) gives True, while (5.02, 3.0) gives False.
    ''' </summary>
    Friend Function PtIntersect(ByVal PointX As Double, ByVal PointY As Double, ByVal gdpFirstPoint As Point2d) As Boolean
        'Helper function to see if a point is approx. the same as a Point2d type, if so gives true

        Dim BoolVal As Boolean = False
        Dim xLen As Double
        Dim yLen As Double
        xLen = Math.Abs(PointX - gdpFirstPoint.X)
        yLen = Math.Abs(PointY - gdpFirstPoint.Y)

        If xLen < 0.01 And yLen < 0.01 Then
            BoolVal = True
        End If

        Return BoolVal

    End Function

    Friend Sub RotateSelectedBP(ByVal dpP0 As Point2d, ByVal Rotation As Double)
        Call gActiveCAD.RotateSelected(dpP0.X, dpP0.Y, Rotation)
    End Sub

    Friend Sub ScaleSelectedBP(ByVal RefPoint As Point2d, ByVal ScalePoint As Point2d)
        Call gActiveCAD.ScaleSelected(RefPoint.X, RefPoint.Y, ScalePoint.X, ScalePoint.Y)

    End Sub

    Friend Sub SelectWindowBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Call gActiveCAD.SelectWindow(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    Friend Sub SelectCrossingBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Call gActiveCAD.SelectCrossing(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    Friend Sub SelectObjectBP(ByVal dpP0 As Point2d)
        Call gActiveCAD.SelectObject(dpP0.X, dpP0.Y)
    End Sub

    Friend Sub SetPointBP(ByVal EHandle As Long, ByVal Index As Integer, ByVal dpP0 As Point2d)
        Call gActiveCAD.SetPoint(EHandle, Index, dpP0.X, dpP0.Y)
    End Sub

    Friend Sub SetSymbolScaleBP(ByVal EHandle As Long, ByVal dpScale As Point2d)
        Call gActiveCAD.SetSymScale(EHandle, dpScale.X, dpScale.Y)
    End Sub

    ''' <summary>
    ''' Calls SymbolPlace rather than AddSymbol, which AddSymbolBP uses.
    ''' </summary>
    Friend Sub SymbolPlaceBP(ByVal SymName As String, ByVal dpP0 As Point2d)
        'Used for text layer markers and other items
        Call gActiveCAD.SymbolPlace(SymName, dpP0.X, dpP0.Y)
    End Sub

    '***********************
    Friend Sub PlaceDrawingSymbolBP(ByVal SymName As String, ByVal dpP0 As Point2d)
        'Used for text layer markers and other items
        'DEV-92

        Call gsDrawFrontCAD.SymbolPlace(SymName, dpP0.X, dpP0.Y)

    End Sub

    'DEV-100
    Friend Sub PlaceBackDrawingSymbolBP(ByVal SymName As String, ByVal dpP0 As Point2d)
        'Used for text layer markers and other items

        Call gsDrawBackCAD.SymbolPlace(SymName, dpP0.X, dpP0.Y)

    End Sub

    '***********************
End Module
