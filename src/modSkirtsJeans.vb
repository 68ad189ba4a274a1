''' <summary>
''' Drafts a jeans-style skirt as three pattern pieces: the skirt front, the skirt back cut off
''' three units below the centre-back waist, and a back yoke that fills that gap. YokeJeansSkirt
''' draws the front on layer 1 and then calls the back (layer 2) and the yoke (layer 10) in that
''' order. The order is required because the module-level BackYokePt and YokeSideWaist, and the
''' global gdYokeLength, are set while drawing the back and then reused by the yoke. Each piece gets
''' seam allowance only when udtSetting.SeamAll is positive, and is labelled with the same piece
''' number (108, 112 or 132) that is passed to AddSeams.
''' </summary>
Module modSkirtsJeans
    ' Constructs a Jeans yoke paper pattern
    ' The skirt front and back are slightly modified to have a 2d point at the waist.
    Private iLayerNum As Integer = -1
    Private colLayerColor As System.Drawing.Color
    Private CfHem As Point2d, CbHem As Point2d, FSideHem As Point2d, BSideHem As Point2d
    Private BackYokePt As Point2d, YokeSideWaist As Point2d, dpP0 As Point2d, dpP1 As Point2d
    Private BSideWaist As Point2d, FSideHip As Point2d, BSideHip As Point2d
    Private FWaist As Double, BWaist As Double, FCwd As Double, BCwd As Double, BDart As Double, FDart As Double
    Private LegLength As Double
    Private FSideWaist As Point2d, CfWaistPt As Point2d, CbWaistPt As Point2d

    Friend Sub YokeJeansSkirt()
        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist,
            BWaist,
            FDart, BDart)
            ' Hem shape 8 uses its own hem routine. Every other value derives the hemline from the
            ' side hip point.
            Select Case udtStyle.HemShape
                Case 8
                    GetFrontFishTailHem(CfHem, FSideHem)
                Case Else
                    CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            End Select
            SkirtFrontSeams(CfWaistPt, CfHem)

            'Skirt Waist
            dpP1.X = 0
            dpP1.Y = CfWaistPt.Y
            AddLineBP(FSideWaist, CfWaistPt)
            gdFWaistLength = LINELENGTH(FSideWaist, CfWaistPt)
            'Side Hip
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            'Show front side hip point
            FilledRectangleMarking(FSideHip)
            'show box pleat before ever extending the front side seam since the box pleat removes material.
            If udtStyle.SsBoxPleat = True Then
                DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If
            SkirtFrontHemShapes(CfHem, FSideHem)
            If udtMeas.SeatedFigure Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If
            ' Piece number 108 ties the seams to the front outline and to its label drawn below.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
            ' The back must run before the yoke, since it sets BackYokePt, YokeSideWaist and
            ' gdYokeLength for the yoke.
            YokeJeansSkirtBack()
            JeansSkirtYoke()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the back skirt below the yoke line. The side arc ends at a point found on it rather
    ''' than at the waist, so the yoke above can take the rest.
    ''' </summary>
    Friend Sub YokeJeansSkirtBack()
        '=====================================================================
        '   
        '      CbWaistPt---------------5----+
        '         \                        /
        '          \         
        '           \   
        '            \             
        '             CbHem------------BSideHem
        '   
        '=====================================================================
        GetLayer(iLayerNum, colLayerColor, 2)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist,
        BWaist,
        FDart, BDart)
        Select Case udtStyle.HemShape
            Case 8
                GetBackFishTailHem(CbHem, BSideHem)
            Case Else
                CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        End Select

        'Skirt waist seam side
        BackYokePt.X = CbWaistPt.X
        ' The yoke line sits 3 units below the centre-back waist. For example, a waist Y of 0 puts
        ' BackYokePt at Y = -3.
        BackYokePt.Y = CbWaistPt.Y - 3
        ' compute seams relative to the center back hem (not the jeans yoke line).
        SkirtBackSeams(BackYokePt, CbHem)
        'Side hip
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        ' LocatePtArc is given 1.5 and writes YokeSideWaist, the side end of the yoke line. The
        ' arc drawn next runs from the hip up to that point.
        LocatePtArc(BSideWaist, dpP1, BSideHip, 1.5, YokeSideWaist)
        AddArcBP(BSideHip, dpP1, YokeSideWaist)
        AddLineBP(BackYokePt, YokeSideWaist)
        ' The yoke routine reuses this length so the yoke's lower edge matches the back skirt's
        ' upper edge.
        gdYokeLength = LINELENGTH(BackYokePt, YokeSideWaist)
        If udtStyle.SsBoxPleat = True Then
            DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If
        FilledRectangleMarking(BSideHip)
        SkirtBackHemShapes(CbHem, BSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 6
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        GetSeparatePiecesBackOffset(dpP0)
        ' The back is moved away from the front by the computed offset so the pieces do not
        ' overlap.
        SeparatePieces(112, dpP0)
    End Sub

    Friend Sub JeansSkirtYoke()
        '=======================================================================

        Dim BackDartPt1 As Point2d, BackDartPt2 As Point2d, BackDartPt3 As Point2d
        Dim SideAngle As Double


        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist,
        BWaist,
        FDart, BDart)
        ' The dart points are used only to turn the side points. No dart is drawn on the yoke.
        CalcOneBackSkirtDartPoint(BackDartPt2, BackDartPt1, BackDartPt3)
        ' Calculate new BSideWaist and BackYokePt
        GetLayer(iLayerNum, colLayerColor, 10)
        SideAngle = CalcAngle(BackDartPt3, BackDartPt1, BackDartPt2)
        dpP1.X = CbWaistPt.X
        dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
        ' With a back zipper the centre back is a plain line. Otherwise a centre-back line
        ' extended by the seam allowance at both ends is drawn and tagged as a mirror line.
        Select Case udtStyleText.LClosure
            Case "Back Zipper"
                AddLineBP(CbWaistPt, BackYokePt)
            Case Else
                dpP0.X = BackYokePt.X
                dpP0.Y = BackYokePt.Y - udtSetting.SeamAll
                DrawCB(dpP0, dpP1)
                gActiveCAD.Last(glEHandle0)
                SetMirrorLineXData(glEHandle0)
        End Select
        LegLength = LINELENGTH(BackDartPt3, BSideWaist)
        ' Each side point keeps its distance from BackDartPt3 but is moved to the angle SideAngle.
        ' LegLength is recomputed before each move.
        LinePt(BackDartPt3, BSideWaist, LegLength, SideAngle, BSideWaist)
        LegLength = LINELENGTH(BackDartPt3, YokeSideWaist)
        LinePt(BackDartPt3, YokeSideWaist, LegLength, SideAngle, YokeSideWaist)
        ' Locate a new BackYokePt
        Locate(BackYokePt, YokeSideWaist, gdYokeLength, YokeSideWaist)
        ' Waist
        dpP0.X = CbWaistPt.X + 1 / 4
        dpP0.Y = CbWaistPt.Y + 0.05
        'Start waist side
        AddArcBP(CbWaistPt, dpP0, BSideWaist)
        ' The back waist length is measured along the arc, not as a straight chord.
        gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)
        ' End waist
        AddLineBP(BSideWaist, YokeSideWaist)
        AddLineBP(BackYokePt, YokeSideWaist)
        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Jeans Yoke"
        DrawText(dpP0, 132)
        GetSeparatePiecesBackOffset(dpP0)
        ' The Y offset is fixed at 3, replacing the Y from GetSeparatePiecesBackOffset, while the
        ' X is kept.
        dpP0.Y = 3
        SeparatePieces(132, dpP0)
    End Sub

End Module
