' Draws pattern markings and changes whole pattern layers in the active CAD drawing held in
' gActiveCAD. Most drawing routines add one entity with AddLineBP, AddArcBP or AddCircleBP. They
' then fetch it with Last, make it current and recolour it, so each one relies on the new entity
' being the newest in the drawing. The layer routines all follow one sequence: clear the
' selection, filter selection to one layer, SelectAll, act on what is selected (move, align,
' scale, rotate, mirror, relayer or seam allowance), then clear and disable the filter, deselect
' and redraw. Kick pleats, vents, back darts, knee lines and separation offsets are sized from the
' global records udtSetting, udtStyle and udtMeas together with giGarmentType and giComponentFlag,
' and label text passes through the global gsPieceName.
Option Strict Off
Option Explicit On
Imports System.Math

Module modMarkings
    ''' <summary>
    ''' Holds the Boolean result of the latest gActiveCAD call for every routine here that does not
    ''' declare its own bReturn. Because it is shared, each call overwrites it, and it is read just
    ''' after the call that set it, as with SelectAll or NextSelected.
    ''' </summary>
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' Builds the closed end of a dart. It draws lines from a point near the middle of the
    ''' RDart1–LDart1 opening to each of those two ends, then a dart centre line from that point to
    ''' DartPt1. The two lines to the ends come straight from AddLineBP and keep the current colour;
    ''' only the centre line is recoloured, by DrawDartCenter.
    ''' </summary>
    Friend Sub TrueDartEndHats(ByVal RDart1 As Point2d, ByVal LDart1 As Point2d, ByVal DartPt1 As Point2d)

        Dim DartPoint As Point2d

        ' DartPoint starts as the point LocateMid gives for the two ends of the opening.
        Call LocateMid(RDart1, LDart1, DartPoint)
        ' DartPoint is both the base and the result here. Locate gets the line from that point
        ' toward DartPt1 and a signed distance of -0.125, so the shared corner of the end lines is
        ' offset 0.125 against that direction.
        Call Locate(DartPoint, DartPt1, -0.125, DartPoint)

        Call AddLineBP(DartPoint, RDart1)
        Call AddLineBP(DartPoint, LDart1)
        Call DrawDartCenter(DartPoint, DartPt1)

    End Sub

    ''' <summary>
    ''' Moves every entity on layer lLayerNum by the displacement from MovePt1 to MovePt2. The
    ''' selection filter limits SelectAll to that layer, and MoveSelectedBP runs only when SelectAll
    ''' reports success, so a layer where nothing is selected is not moved. Any exception is passed
    ''' with this routine's name to GeneralError.
    ''' </summary>
    Friend Sub MoveSelectedPiece(ByVal lLayerNum As Integer, ByRef MovePt1 As Point2d, ByRef MovePt2 As Point2d)
        Try

            ' Clearing first keeps entities selected by earlier work out of the move.
            bReturnVal = gActiveCAD.DeSelectAll()
            ' A handle of -1 takes the place of an entity handle, so this call sets the drawing's
            ' current layer to lLayerNum rather than moving one entity; the per-entity calls
            ' further down pass real handles.
            gActiveCAD.SetLayer(-1, lLayerNum)
            ' Only the layer criterion is given and the other slots are -1. AddSeams passes a
            ' colour in the third slot when it needs to narrow the selection further.
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then
                Call MoveSelectedBP(MovePt1, MovePt2)
            End If

            ' Clearing and switching off the filter leaves selection unfiltered for whatever runs
            ' next; if these steps were skipped, later SelectAll calls would still be limited to
            ' this layer.
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception

            Dim sProc As String

            ' GetCurrentMethod().Name gives this routine's own name for the GeneralError report,
            ' which is why the same handler lines can be repeated unchanged in each routine below.
            sProc = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProc, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Shifts all of layer lLayerNum by MovePt with preview mode off during the move. For layers
    ''' 104 and 112 it also records that shift in gdSloperXOffset and gdSloperYOffset. TestRectangle
    ''' calls it with (-25, 0) on layer 112, so that call records -25 and 0.
    ''' </summary>
    Friend Sub SeparatePieces(ByVal lLayerNum As Integer, ByRef MovePt As Point2d)
        ' This point is never assigned, so it keeps the (0, 0) of a default Point2d structure.
        ' Moving from it to MovePt makes the displacement equal to MovePt itself: MovePt (-25, 0)
        ' moves the layer 25 units toward negative X.
        Dim UnMovePoint As Point2d
        Try

            gActiveCAD.SetPreviewMode(False)

            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)

            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then
                Call MoveSelectedBP(UnMovePoint, MovePt)
            End If

            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

            ' The offset is stored even when SelectAll found nothing to move, and only for these
            ' two layer numbers. Other layers leave both globals as they were.
            If lLayerNum = 104 Or lLayerNum = 112 Then
                gdSloperXOffset = MovePt.X
                gdSloperYOffset = MovePt.Y
            End If

        Catch ex As Exception

            Dim sProc As String

            sProc = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProc, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Runs AlignSelectedBP with the four given points on every entity of layer lLayerNum, inside
    ''' the same preview-off, filter and cleanup sequence as the move routines. The align call is
    ''' not guarded by SelectAll's result, and errors go to GeneralError.
    ''' </summary>
    Friend Sub AlignPieces(ByVal lLayerNum As Integer, ByRef dpP0 As Point2d, ByRef dpP1 As Point2d, ByRef dpP2 As Point2d, ByRef dpP3 As Point2d)
        Try

            gActiveCAD.SetPreviewMode(False)
            Dim bReturn As Boolean
            bReturn = gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            bReturn = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturn = gActiveCAD.SelectAll()
            Call AlignSelectedBP(dpP0, dpP1, dpP2, dpP3)
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bReturn = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception

            Dim sProc As String

            sProc = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProc, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds a seam allowance of width udtSetting.SeamAll around the entities on layer lLayerNum
    ''' that are drawn in lLayerColor. The allowance goes on the same layer in colSeams. Mitre, True
    ''' unless the caller says otherwise, is passed straight to the CAD call.
    ''' </summary>
    Friend Sub AddSeams(ByVal lLayerNum As Integer, ByVal lLayerColor As System.Drawing.Color, Optional ByVal Mitre As Boolean = True)
        Try

            Dim bReturn As Boolean
            Dim lThisLayerNum As Integer
            Dim myColor As System.Drawing.Color
            lThisLayerNum = lLayerNum
            myColor = colSeams

            'get the piece here
            gActiveCAD.SetPreviewMode(False)
            bReturn = gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            ' Unlike the other layer routines, the third filter argument is a colour, so only
            ' entities matching both the layer and lLayerColor are selected. Entities on the layer
            ' in any other colour get no allowance.
            bReturn = gActiveCAD.SetSelectionFilter(-1, lLayerNum, lLayerColor, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturn = gActiveCAD.SelectAll()

            ' Colour and layer for the new allowance are set before the create call, because that
            ' call is given only the width and Mitre.
            gActiveCAD.SetSeamAllowanceColor(myColor)
            gActiveCAD.SetSeamAllowanceLayer(lThisLayerNum)

            Dim myVar As Double = gActiveCAD.CreateSeamAllowanceWithAreaFromSelected(udtSetting.SeamAll, Mitre)

            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bReturn = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception

            Dim sProc As String

            sProc = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProc, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Adds a seam allowance around just the marked dart lines on a layer. It walks every entity in
    ''' the drawing and selects those on lLayerNum whose extended data at index 0 reads 1.
    ''' DrawWaistDartLeg writes exactly that value, so lines drawn with it are the ones picked up
    ''' here. The allowance uses lLayerColor, lLayerNum and width udtSetting.SeamAll.
    ''' </summary>
    Friend Sub AddDartSeams(ByVal lLayerNum As Integer, ByVal lLayerColor As System.Drawing.Color, ByVal Mitre As Boolean)
        'for pleats, darts tucks, vents, etc.
        Dim bReturn As Boolean
        Dim lLayer As Long
        Dim lReadData As Long
        Dim lArrIndex As Integer
        Dim lSegmentEntity As Long
        Try
            gActiveCAD.SetPreviewMode(False)
            lArrIndex = 0
            bReturn = gActiveCAD.DeSelectAll()
            ' First and Next walk the whole drawing instead of a filtered selection, which is why
            ' no selection filter is set or cleared in this routine.
            bReturn = gActiveCAD.First(lSegmentEntity)
            Do While bReturn = True
                lReadData = gActiveCAD.GetXData(lSegmentEntity, lArrIndex)
                lLayer = gActiveCAD.GetLayer(lSegmentEntity)
                ' Both tests must pass: a line tagged 1 on another layer, or an untagged line on
                ' this layer, stays unselected.
                If lLayer = lLayerNum And lReadData = 1 Then
                    ' SetSelected's result is overwritten by Next before the loop test, so the
                    ' loop ends only when Next reports no further entity.
                    bReturn = gActiveCAD.SetSelected(lSegmentEntity, True)
                End If
                bReturn = gActiveCAD.Next(lSegmentEntity)
            Loop

            gActiveCAD.SetSeamAllowanceColor(lLayerColor)
            gActiveCAD.SetSeamAllowanceLayer(lLayerNum)

            bReturn = gActiveCAD.CreateSeamAllowanceFromSelected(udtSetting.SeamAll, Mitre)

            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception

            Dim sProc As String

            sProc = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProc, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Draws a straight colMarking line from dpP0 to dpP1. AddLineBP adds the line, Last returns
    ''' the newest entity's handle, and that handle is made current and recoloured. These calls must
    ''' stay in this order with nothing drawn between them, or a different entity would be
    ''' recoloured.
    ''' </summary>
    Friend Sub DrawMarkings(ByRef dpP0 As Point2d, ByRef dpP1 As Point2d)
        Dim lEHANDLE As Long
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' Same add, fetch-last and recolour sequence as DrawMarkings, but for an arc through three
    ''' points added with AddArcBP, coloured colMarking.
    ''' </summary>
    Friend Sub DrawArcMarkings(ByRef dpP0 As Point2d, ByRef dpP1 As Point2d, ByRef dpP2 As Point2d)
        Dim lEHANDLE As Long
        Call AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' Uses the same add, fetch-last and recolour steps as DrawMarkings, giving one colMarking line
    ''' between the two points.
    ''' </summary>
    Friend Sub DrawNotch(ByRef dpP0 As Point2d, ByRef dpP1 As Point2d)
        'draw notches on a seam
        Dim lEHANDLE As Long
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

    End Sub

    ''' <summary>
    ''' Same effect as DrawMarkings: one colMarking line from dpP0 to dpP1.
    ''' </summary>
    Friend Sub DrawWaistline(ByRef dpP0 As Point2d, ByRef dpP1 As Point2d)

        'draw horizontal waist line for vests pants shorts

        Dim lEHANDLE As Long
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

    End Sub

    ''' <summary>
    ''' Draws one colMarking line from DartPoint to dpP1 only when DartType and PieceType are each 0
    ''' or 1; all four accepted pairs draw the same line. Any other value leaves through Exit Sub
    ''' before Last and SetColor, so the routine never recolours whatever entity was drawn before
    ''' it.
    ''' </summary>
    Friend Sub DrawDartLegNew(ByRef DartPoint As Point2d, ByRef dpP1 As Point2d, ByVal DartType As Integer, ByVal PieceType As Integer)
        'draw dart leg marking 

        'dart type - side dart, shoulder dart, under bust dart

        'piece type - front, "up" back, "down"

        Select Case DartType
            Case 0  'side dart
                Select Case PieceType   'front or lower back
                    Case 0
                        Call AddLineBP(DartPoint, dpP1)
                    Case 1
                        Call AddLineBP(DartPoint, dpP1)
                    Case Else
                        Exit Sub
                End Select

            Case 1  'shoulder dart
                Select Case PieceType
                    Case 0
                        Call AddLineBP(DartPoint, dpP1)
                    Case 1
                        Call AddLineBP(DartPoint, dpP1)
                    Case Else
                        Exit Sub
                End Select
            Case Else
                Exit Sub
        End Select

        ' Reached only after one of the four accepted cases has drawn a line, so Last returns that
        ' line.
        Dim lEHANDLE As Long
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

    End Sub

    ''' <summary>
    ''' Arc through three points, coloured colMarking, using the same steps as DrawArcMarkings.
    ''' </summary>
    Friend Sub DrawCurvedUpperDartLeg(ByRef dpP0 As Point2d, ByRef dpP1 As Point2d, ByRef dpP2 As Point2d)
        Dim lEHANDLE As Long
        Call AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' A colMarking line from DartPoint to dpP1. DrawCenterBackDarts calls it twice per dart, once
    ''' for each side.
    ''' </summary>
    Friend Sub DrawDartLeg(ByRef DartPoint As Point2d, ByRef dpP1 As Point2d)
        'draw dart leg marking 
        Dim lEHANDLE As Long

        Call AddLineBP(DartPoint, dpP1)

        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' Draws the same colMarking line as DrawDartLeg between DartPoint and dpP1.
    ''' </summary>
    Friend Sub DrawWaistPleat(ByRef DartPoint As Point2d, ByRef dpP1 As Point2d)
        'draw dart leg marking 
        Dim lEHANDLE As Long

        Call AddLineBP(DartPoint, dpP1)

        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

    End Sub

    ''' <summary>
    ''' Draws a colMarking line and tags it with extended data value 1 at index 0. AddDartSeams
    ''' selects lines by that tag, so a line drawn with DrawDartLeg instead would get no allowance
    ''' from AddDartSeams.
    ''' </summary>
    Friend Sub DrawWaistDartLeg(ByRef dpP0 As Point2d, ByRef dpP1 As Point2d)
        'draw dart leg marking 
        Dim lEHANDLE As Long
        Dim lWriteData As Integer
        Dim lArrIndex As Integer
        Dim bReturn As Boolean

        lArrIndex = 0
        lWriteData = 1
        Call AddLineBP(dpP0, dpP1)
        bReturn = gActiveCAD.Last(lEHANDLE)
        ' Index 0 with value 1 is the exact pair AddDartSeams reads back. Last must already have
        ' supplied the handle for this to tag the new line.
        bReturn = gActiveCAD.SetXData(lEHANDLE, lArrIndex, lWriteData)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' Dart centre line in colMarking. TrueDartEndHats and DrawCenterBackDarts use it to join the
    ''' base of a dart to its point.
    ''' </summary>
    Friend Sub DrawDartCenter(ByRef dpP0 As Point2d, ByRef dpP1 As Point2d)
        Dim lEHANDLE As Long
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' These lines keep the current colour and only get line type 2, unlike most routines here,
    ''' which change colour only.
    ''' </summary>
    Friend Sub DrawPleatLeg(ByRef dpP0 As Point2d, ByRef dpP1 As Point2d)
        Dim lEHANDLE As Long
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetLineType(lEHANDLE, 2)
    End Sub

    ''' <summary>
    ''' Gets both a colour, colPleats, and line type 41; the two boning centre routines use the same
    ''' pair.
    ''' </summary>
    Friend Sub DrawPleatCenter(ByRef dpP0 As Point2d, ByRef dpP1 As Point2d)
        Dim lLineType As Integer
        Dim lEHANDLE As Long
        lLineType = 41
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colPleats)
        gActiveCAD.SetLineType(lEHANDLE, lLineType)
    End Sub

    ''' <summary>
    ''' Draws a line in the fixed colour CornflowerBlue rather than one of the col* variables. The
    ''' ByVal points mean the caller's points are never changed.
    ''' </summary>
    Friend Sub DrawCF(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lEHANDLE As Long
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, Color.CornflowerBlue)

    End Sub

    ''' <summary>
    ''' Same steps and same fixed CornflowerBlue as DrawCF, so the two lines look alike.
    ''' </summary>
    Friend Sub DrawCB(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lEHANDLE As Long
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, Color.CornflowerBlue)
    End Sub

    ''' <summary>
    ''' Hemline in colHemline. The side vent routines use it for the stretch between the vent and
    ''' the side hem when their plain-hem tests hold.
    ''' </summary>
    Friend Sub DrawHemline(ByRef dpP0 As Point2d, ByRef dpP1 As Point2d)
        Dim lEHANDLE As Long
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colHemline)
    End Sub

    ''' <summary>
    ''' Curved hemline through three points in colHemline.
    ''' </summary>
    Friend Sub DrawHemlineCurve(ByRef dpP0 As Point2d, ByRef dpP1 As Point2d, ByRef dpP2 As Point2d)
        Dim lEHANDLE As Long
        Call AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colHemline)
    End Sub

    ''' <summary>
    ''' Hem seam line in colHemlineSeam; the kick pleat and side vent routines draw all their seam
    ''' outlines with it.
    ''' </summary>
    Friend Sub DrawHemlineSeam(ByRef dpP0 As Point2d, ByRef dpP1 As Point2d)
        Dim lEHANDLE As Long
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colHemlineSeam)
    End Sub

    ''' <summary>
    ''' Curved hem seam through three points in colHemlineSeam.
    ''' </summary>
    Friend Sub DrawHemlineSeamCurve(ByRef dpP0 As Point2d, ByRef dpP1 As Point2d, ByRef dpP2 As Point2d)
        Dim lEHANDLE As Long
        Call AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colHemlineSeam)
    End Sub

    ''' <summary>
    ''' Draws a colGrainline line and then arrowheads at both ends through DrawGrainlineArrows in
    ''' the same colour.
    ''' </summary>
    Friend Sub DrawGrainline(ByRef dpP0 As Point2d, ByRef dpP1 As Point2d)
        Dim lEHANDLE As Long


        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colGrainline)
        Call DrawGrainlineArrows(dpP0, dpP1, colGrainline)

    End Sub

    ''' <summary>
    ''' Redraws the given line about its midpoint at angle dAngle. Each end is rebuilt with LinePt
    ''' from the old midpoint at half the old length, so the line keeps its length. For ends (0,0)
    ''' and (0,10) the length is 10, the midpoint (0,5), and each new end is placed 5 from (0,5).
    ''' The line is passed to SetBiasLineXData instead of being recoloured, and its arrowheads use
    ''' colBiasGrainline.
    ''' </summary>
    Friend Sub DrawBiasGrainline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dAngle As Double)
        Dim lEHANDLE As Long

        Dim dLineLength As Double
        Dim dpGrainPoint As Point2d

        dLineLength = LINELENGTH(dpP0, dpP1)

        Call LocateMid(dpP0, dpP1, dpGrainPoint)

        ' dpP0 serves as both the direction and the output in one call. Because it is a ByVal
        ' copy, only the local end changes, and the arrows below are drawn on the rebuilt line.
        Call LinePt(dpGrainPoint, dpP0, dLineLength / 2, dAngle, dpP0)
        Call LinePt(dpGrainPoint, dpP1, dLineLength / 2, dAngle, dpP1)

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        Call SetBiasLineXData(lEHANDLE)
        Call DrawGrainlineArrows(dpP0, dpP1, colBiasGrainline)

    End Sub

    ''' <summary>
    ''' Adds a two-stroke arrowhead at each end of the line from dpP0 to dpP1, in LayerColor.
    ''' dLength keeps its default of 0, so each tip is placed at distance 0 from its line end, and a
    ''' second point 0.25 further along gives the direction. Two 0.25 strokes at plus and minus
    ''' gd45Angle from that direction form each head.
    ''' </summary>
    Friend Sub DrawGrainlineArrows(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal LayerColor As System.Drawing.Color)

        Dim lEHANDLE As Long
        Dim dpArrowHead1 As Point2d
        Dim dpArrowHead2 As Point2d
        Dim dpPoint1 As Point2d
        Dim dpPoint2 As Point2d
        Dim dLength As Double

        ' Tip and aim point for the dpP0 end: dLength from dpP0, and 0.25 past that, toward dpP1.
        Call Locate(dpP0, dpP1, dLength, dpArrowHead1)
        Call Locate(dpP0, dpP1, dLength + 0.25, dpArrowHead2)
        Call LinePt(dpArrowHead1, dpArrowHead2, 0.25, gd45Angle, dpPoint1)
        Call LinePt(dpArrowHead1, dpArrowHead2, 0.25, -gd45Angle, dpPoint2)

        Call AddLineBP(dpArrowHead1, dpPoint1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, LayerColor)

        Call AddLineBP(dpArrowHead1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, LayerColor)

        ' The same four steps measured from dpP1 toward dpP0 build the opposite head.
        Call Locate(dpP1, dpP0, dLength, dpArrowHead1)
        Call Locate(dpP1, dpP0, dLength + 0.25, dpArrowHead2)
        Call LinePt(dpArrowHead1, dpArrowHead2, 0.25, gd45Angle, dpPoint1)
        Call LinePt(dpArrowHead1, dpArrowHead2, 0.25, -gd45Angle, dpPoint2)

        Call AddLineBP(dpArrowHead1, dpPoint1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, LayerColor)

        Call AddLineBP(dpArrowHead1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, LayerColor)

    End Sub

    ''' <summary>
    ''' Circle from a centre and a second point both chosen by the caller, coloured colMarking.
    ''' </summary>
    Friend Sub DrawCircleMarking(ByRef dpP0 As Point2d, ByRef dpP1 As Point2d)
        Dim lEHANDLE As Long
        Call AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' Circle marking whose second point is 0.125 straight below dpP0, so centre (4, 10) gives (4,
    ''' 9.875). The size does not depend on the caller.
    ''' </summary>
    Friend Sub CircleMarking(ByRef dpP0 As Point2d)
        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d

        dpPoint1.X = dpP0.X
        dpPoint1.Y = dpP0.Y - 0.125

        Call AddCircleBP(dpP0, dpPoint1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' Same as CircleMarking with the second point 0.06 below dpP0, which lies between
    ''' TinyCircleMarking's 0.03125 and SmallCircleMarking's 0.0625.
    ''' </summary>
    Friend Sub EaseCircleMarking(ByRef dpP0 As Point2d)
        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d

        dpPoint1.X = dpP0.X
        dpPoint1.Y = dpP0.Y - 0.06

        Call AddCircleBP(dpP0, dpPoint1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub


    ''' <summary>
    ''' The 0.06 circle plus a horizontal and a vertical stroke, each spanning 0.06 on both sides of
    ''' CenterPt. Each of the three entities is fetched and recoloured right after it is added.
    ''' </summary>
    Friend Sub FilledEaseCircleMarking(ByRef CenterPt As Point2d)

        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d
        Dim dpPoint2 As Point2d

        ' dpPoint2 is reused: first as the circle's second point, then as a stroke end.
        dpPoint2.X = CenterPt.X
        dpPoint2.Y = CenterPt.Y - 0.06
        Call AddCircleBP(CenterPt, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)


        dpPoint1.X = CenterPt.X - 0.06
        dpPoint1.Y = CenterPt.Y
        dpPoint2.X = CenterPt.X + 0.06
        dpPoint2.Y = CenterPt.Y
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)


        dpPoint1.X = CenterPt.X
        dpPoint1.Y = CenterPt.Y + 0.06
        dpPoint2.X = CenterPt.X
        dpPoint2.Y = CenterPt.Y - 0.06
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

    End Sub

    ''' <summary>
    ''' Square outline 0.12 across, 0.06 on each side of CenterPt, drawn as four separate colMarking
    ''' lines in the order top, left, right, bottom. Centre (1,1) gives corners (0.94, 1.06), (1.06,
    ''' 1.06), (0.94, 0.94) and (1.06, 0.94).
    ''' </summary>
    Friend Sub EaseRectangleMarking(ByRef CenterPt As Point2d)
        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d
        Dim dpPoint2 As Point2d

        dpPoint1.X = CenterPt.X - 0.06
        dpPoint1.Y = CenterPt.Y + 0.06
        dpPoint2.X = CenterPt.X + 0.06
        dpPoint2.Y = CenterPt.Y + 0.06
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X - 0.06
        dpPoint1.Y = CenterPt.Y + 0.06
        dpPoint2.X = CenterPt.X - 0.06
        dpPoint2.Y = CenterPt.Y - 0.06
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X + 0.06
        dpPoint1.Y = CenterPt.Y + 0.06
        dpPoint2.X = CenterPt.X + 0.06
        dpPoint2.Y = CenterPt.Y - 0.06
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X - 0.06
        dpPoint1.Y = CenterPt.Y - 0.06
        dpPoint2.X = CenterPt.X + 0.06
        dpPoint2.Y = CenterPt.Y - 0.06
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

    End Sub

    ''' <summary>
    ''' The 0.125 circle of CircleMarking with a horizontal and a vertical line added, each 0.125
    ''' out from the centre on both sides, all colMarking.
    ''' </summary>
    Friend Sub FilledCircleMarking(ByRef CenterPt As Point2d)
        'draw filled circle

        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d
        Dim dpPoint2 As Point2d

        dpPoint2.X = CenterPt.X
        dpPoint2.Y = CenterPt.Y - 0.125
        Call AddCircleBP(CenterPt, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)


        dpPoint1.X = CenterPt.X - 0.125
        dpPoint1.Y = CenterPt.Y
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)


        dpPoint1.X = CenterPt.X
        dpPoint1.Y = CenterPt.Y + 0.125
        dpPoint2.X = CenterPt.X
        dpPoint2.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' Two lines crossing at CenterPt, each reaching 0.125 out in both X and Y. XMarking draws the
    ''' same shape.
    ''' </summary>
    Friend Sub DrawXMarking(ByRef CenterPt As Point2d)
        'draw X marking

        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d
        Dim dpPoint2 As Point2d

        dpPoint1.X = CenterPt.X - 0.125
        dpPoint1.Y = CenterPt.Y - 0.125
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X + 0.125
        dpPoint1.Y = CenterPt.Y - 0.125
        dpPoint2.X = CenterPt.X - 0.125
        dpPoint2.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' Square outline 0.25 across, centred on CenterPt, made of four colMarking lines in the order
    ''' top, left, right, bottom.
    ''' </summary>
    Friend Sub RectangleMarking(ByRef CenterPt As Point2d)
        'draw box
        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d
        Dim dpPoint2 As Point2d

        dpPoint1.X = CenterPt.X - 0.125
        dpPoint1.Y = CenterPt.Y + 0.125
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)


        dpPoint1.X = CenterPt.X - 0.125
        dpPoint1.Y = CenterPt.Y + 0.125
        dpPoint2.X = CenterPt.X - 0.125
        dpPoint2.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X + 0.125
        dpPoint1.Y = CenterPt.Y + 0.125
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X - 0.125
        dpPoint1.Y = CenterPt.Y - 0.125
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' Draws a 2 by 2 square centred on CenterPt, 1 unit out on each side, with two labels inside.
    ''' The labels are written through gsPieceName, so after this call that global holds the second
    ''' label, not any piece name a caller set before.
    ''' </summary>
    Friend Sub PrintRectangle(ByRef CenterPt As Point2d)
        'draw 2 inch square marking
        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d
        Dim dpPoint2 As Point2d

        dpPoint1.X = CenterPt.X - 1
        dpPoint1.Y = CenterPt.Y + 1
        dpPoint2.X = CenterPt.X + 1
        dpPoint2.Y = CenterPt.Y + 1
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)


        dpPoint1.X = CenterPt.X - 1
        dpPoint1.Y = CenterPt.Y + 1
        dpPoint2.X = CenterPt.X - 1
        dpPoint2.Y = CenterPt.Y - 1
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X + 1
        dpPoint1.Y = CenterPt.Y + 1
        dpPoint2.X = CenterPt.X + 1
        dpPoint2.Y = CenterPt.Y - 1
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X - 1
        dpPoint1.Y = CenterPt.Y - 1
        dpPoint2.X = CenterPt.X + 1
        dpPoint2.Y = CenterPt.Y - 1
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        ' The first label starts 0.875 left of the centre and the second 0.25 below it, both at
        ' udtText.TextHeight. The labels are added without the fetch-last and recolour steps.
        dpPoint1.X = CenterPt.X - 0.875
        dpPoint1.Y = CenterPt.Y
        gsPieceName = "Print Test Square"
        Call AddText(dpPoint1, gsPieceName, 0, udtText.TextHeight)

        dpPoint1.Y = CenterPt.Y - 0.25
        gsPieceName = "Length = 2 in (5 cm)"
        Call AddText(dpPoint1, gsPieceName, 0, udtText.TextHeight)


    End Sub

    ''' <summary>
    ''' The 0.25 square of RectangleMarking with both diagonals added, six colMarking lines in all.
    ''' </summary>
    Friend Sub FilledRectangleMarking(ByRef CenterPt As Point2d)
        'draw filled box
        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d
        Dim dpPoint2 As Point2d

        dpPoint1.X = CenterPt.X - 0.125
        dpPoint1.Y = CenterPt.Y + 0.125
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X - 0.125
        dpPoint1.Y = CenterPt.Y + 0.125
        dpPoint2.X = CenterPt.X - 0.125
        dpPoint2.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X + 0.125
        dpPoint1.Y = CenterPt.Y + 0.125
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X - 0.125
        dpPoint1.Y = CenterPt.Y - 0.125
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X - 0.125
        dpPoint1.Y = CenterPt.Y - 0.125
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)


        dpPoint1.X = CenterPt.X + 0.125
        dpPoint1.Y = CenterPt.Y - 0.125
        dpPoint2.X = CenterPt.X - 0.125
        dpPoint2.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

    End Sub

    ''' <summary>
    ''' Same six-line pattern as FilledRectangleMarking but 0.06 from the centre, so the square is
    ''' 0.12 across.
    ''' </summary>
    Friend Sub SmallFilledRectangleMarking(ByRef CenterPt As Point2d)
        'draw small filled rectangle for facing dance costume lycra
        Dim lEHANDLE As Long
        Dim dPointOne As Point2d
        Dim dPointTwo As Point2d

        dPointOne.X = CenterPt.X - 0.06
        dPointOne.Y = CenterPt.Y + 0.06
        dPointTwo.X = CenterPt.X + 0.06
        dPointTwo.Y = CenterPt.Y + 0.06
        Call AddLineBP(dPointOne, dPointTwo)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)


        dPointOne.X = CenterPt.X - 0.06
        dPointOne.Y = CenterPt.Y + 0.06
        dPointTwo.X = CenterPt.X - 0.06
        dPointTwo.Y = CenterPt.Y - 0.06
        Call AddLineBP(dPointOne, dPointTwo)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dPointOne.X = CenterPt.X + 0.06
        dPointOne.Y = CenterPt.Y + 0.06
        dPointTwo.X = CenterPt.X + 0.06
        dPointTwo.Y = CenterPt.Y - 0.06
        Call AddLineBP(dPointOne, dPointTwo)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dPointOne.X = CenterPt.X - 0.06
        dPointOne.Y = CenterPt.Y - 0.06
        dPointTwo.X = CenterPt.X + 0.06
        dPointTwo.Y = CenterPt.Y - 0.06
        Call AddLineBP(dPointOne, dPointTwo)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dPointOne.X = CenterPt.X - 0.06
        dPointOne.Y = CenterPt.Y - 0.06
        dPointTwo.X = CenterPt.X + 0.06
        dPointTwo.Y = CenterPt.Y + 0.06
        Call AddLineBP(dPointOne, dPointTwo)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)


        dPointOne.X = CenterPt.X + 0.06
        dPointOne.Y = CenterPt.Y - 0.06
        dPointTwo.X = CenterPt.X - 0.06
        dPointTwo.Y = CenterPt.Y + 0.06
        Call AddLineBP(dPointOne, dPointTwo)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

    End Sub

    ''' <summary>
    ''' Draws through DrawMarkings, so every line gets the same fetch-last and recolour. Four edges
    ''' join the points 0.125 above, below, left and right of CenterPt. Two more lines join opposite
    ''' points and cross at the centre, six lines in all.
    ''' </summary>
    Friend Sub DrawDiamondMarking(ByRef CenterPt As Point2d)
        'draw diamond 

        Dim dPointOne As Point2d
        Dim dpPoint2 As Point2d

        dPointOne.X = CenterPt.X
        dPointOne.Y = CenterPt.Y + 0.125
        dpPoint2.X = CenterPt.X - 0.125
        dpPoint2.Y = CenterPt.Y
        Call DrawMarkings(dPointOne, dpPoint2)

        dPointOne.X = CenterPt.X
        dPointOne.Y = CenterPt.Y + 0.125
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y
        Call DrawMarkings(dPointOne, dpPoint2)

        dPointOne.X = CenterPt.X
        dPointOne.Y = CenterPt.Y - 0.125
        dpPoint2.X = CenterPt.X - 0.125
        dpPoint2.Y = CenterPt.Y
        Call DrawMarkings(dPointOne, dpPoint2)

        dPointOne.X = CenterPt.X
        dPointOne.Y = CenterPt.Y - 0.125
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y
        Call DrawMarkings(dPointOne, dpPoint2)

        dPointOne.X = CenterPt.X
        dPointOne.Y = CenterPt.Y - 0.125
        dpPoint2.X = CenterPt.X
        dpPoint2.Y = CenterPt.Y + 0.125
        Call DrawMarkings(dPointOne, dpPoint2)

        dPointOne.X = CenterPt.X - 0.125
        dPointOne.Y = CenterPt.Y
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y
        Call DrawMarkings(dPointOne, dpPoint2)

    End Sub

    ''' <summary>
    ''' Triangle with its apex 0.125 above CenterPt and its base 0.125 below, running from 0.125
    ''' left to 0.125 right. Centre (0,0) gives (0,0.125), (-0.125,-0.125) and (0.125,-0.125).
    ''' </summary>
    Friend Sub DrawTriangleMarking(ByRef CenterPt As Point2d)
        'draw triangle 

        Dim lEHANDLE As Long
        Dim dPointOne As Point2d
        Dim dpPoint2 As Point2d

        dPointOne.X = CenterPt.X
        dPointOne.Y = CenterPt.Y + 0.125
        dpPoint2.X = CenterPt.X - 0.125
        dpPoint2.Y = CenterPt.Y - 0.125
        Call AddLineBP(dPointOne, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dPointOne.X = CenterPt.X
        dPointOne.Y = CenterPt.Y + 0.125
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y - 0.125
        Call AddLineBP(dPointOne, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dPointOne.X = CenterPt.X - 0.125
        dPointOne.Y = CenterPt.Y - 0.125
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y - 0.125
        Call AddLineBP(dPointOne, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

    End Sub

    ''' <summary>
    ''' Selects every entity with no filter set here, gives each the colour colUFront, then clears
    ''' the selection. FirstSelected's result is tested before the loop and each NextSelected result
    ''' is tested before colouring, so an empty selection colours nothing and the loop stops at the
    ''' first false.
    ''' </summary>
    Friend Sub ResetColors()
        Dim lEntityFound As Long
        lEntityFound = -1

        gActiveCAD.SelectAll()
        bReturnVal = gActiveCAD.FirstSelected(lEntityFound)
        If bReturnVal = True Then Call gActiveCAD.SetColor(lEntityFound, colUFront)
        Do While bReturnVal = True
            bReturnVal = gActiveCAD.NextSelected(lEntityFound)
            If bReturnVal = True Then Call gActiveCAD.SetColor(lEntityFound, colUFront)
        Loop
        bReturnVal = gActiveCAD.DeSelectAll()
    End Sub

    ''' <summary>
    ''' Outlines the front kick pleat with three colHemlineSeam lines: across the pleat top, down
    ''' the outer edge at x = PleatWidth, and back along the bottom to x = SeamAll. With FinLength
    ''' 20, KickPleatHeight 6, SeamAll 0.625, HemWidth 1.5, PleatWidth 2 and CfExtension 0, the top
    ''' is at y 26 and the bottom at 20 - 1.5 - 0 = 18.5.
    ''' </summary>
    Friend Sub DrawFrontKickPleat(ByVal FinLength As Double)

        Dim dpPoint1 As Point2d
        Dim dpPoint2 As Point2d
        Dim KPHeight As Double
        Dim HemFlare As Double

        KPHeight = udtSetting.KickPleatHeight

        ' The bottom drops below FinLength by HemWidth only when a seam allowance is in use; with
        ' SeamAll 0, HemFlare is 0.
        If udtSetting.SeamAll > 0 Then
            HemFlare = udtSetting.HemWidth
        Else
            HemFlare = 0
        End If

        dpPoint1.X = udtSetting.SeamAll
        dpPoint1.Y = FinLength + KPHeight
        dpPoint2.X = udtSetting.PleatWidth
        dpPoint2.Y = FinLength + KPHeight
        Call DrawHemlineSeam(dpPoint1, dpPoint2)

        dpPoint1.X = udtSetting.PleatWidth
        dpPoint1.Y = FinLength - HemFlare - udtSetting.CfExtension
        dpPoint2.X = udtSetting.PleatWidth
        dpPoint2.Y = FinLength + KPHeight
        Call DrawHemlineSeam(dpPoint1, dpPoint2)

        dpPoint1.X = udtSetting.PleatWidth
        dpPoint1.Y = FinLength - HemFlare - udtSetting.CfExtension
        dpPoint2.X = udtSetting.SeamAll
        dpPoint2.Y = FinLength - HemFlare - udtSetting.CfExtension
        Call DrawHemlineSeam(dpPoint1, dpPoint2)

    End Sub

    ''' <summary>
    ''' Draws the back kick pleat on the negative-X side, measured from -gdBodyWidth, with a fourth
    ''' line closing the inner edge. It first sets the current layer and colour from giGarmentType
    ''' and giComponentFlag. For garment types other than 2, 3, 4, 7 and 8 it keeps whatever layer
    ''' and colour were current.
    ''' </summary>
    Friend Sub DrawBackKickPleat(ByVal FinLength As Double)

        Dim dpPoint1 As Point2d
        Dim dpPoint2 As Point2d
        Dim KPHeight As Double
        Dim HemFlare As Double

        Select Case giGarmentType
            Case 2, 4, 7    'if Jacket, Jumpsuit, Overalls, Coat or Bolero
                Select Case giComponentFlag
                    Case 2  'lining
                        gActiveCAD.SetLayer(-1, 139)
                        gActiveCAD.SetColor(-1, colFacingBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, 104)
                        gActiveCAD.SetColor(-1, colUBack)
                End Select
            Case 3, 8   'if straight or flared skirt
                gActiveCAD.SetLayer(-1, 112)
                gActiveCAD.SetColor(-1, colLBack)
        End Select

        KPHeight = udtSetting.KickPleatHeight

        ' HemFlare is SeamAll for hem shapes 2, 4 and 6 and HemWidth for any other shape, but 0
        ' whenever SeamAll is 0.
        If udtSetting.SeamAll > 0 Then
            Select Case udtStyle.HemShape
                Case 2, 4, 6
                    HemFlare = udtSetting.SeamAll
                Case Else
                    HemFlare = udtSetting.HemWidth
            End Select
        Else
            HemFlare = 0
        End If

        ' CbBackStyle 2 starts the top line at -gdBodyWidth; every other style starts it SeamAll
        ' further out. With gdBodyWidth 8 and SeamAll 0.625 that is -8 versus -8.625.
        Select Case udtStyle.CbBackStyle
            Case 2  'if inset center back
                dpPoint1.X = -gdBodyWidth
            Case Else
                dpPoint1.X = -(gdBodyWidth + udtSetting.SeamAll)
        End Select

        dpPoint1.Y = FinLength + KPHeight
        dpPoint2.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpPoint2.Y = FinLength + KPHeight
        Call DrawHemlineSeam(dpPoint1, dpPoint2)

        ' The outer edge sits at -(gdBodyWidth + PleatWidth), for example -(8 + 2) = -10. It runs
        ' from the top down to FinLength - HemFlare - CbExtension.
        dpPoint1.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpPoint1.Y = FinLength - HemFlare - udtSetting.CbExtension
        dpPoint2.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpPoint2.Y = FinLength + KPHeight
        Call DrawHemlineSeam(dpPoint1, dpPoint2)

        dpPoint1.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpPoint1.Y = FinLength - HemFlare - udtSetting.CbExtension
        dpPoint2.X = -gdBodyWidth
        dpPoint2.Y = FinLength - HemFlare - udtSetting.CbExtension
        Call DrawHemlineSeam(dpPoint1, dpPoint2)

        ' The last line runs at -(gdBodyWidth + SeamAll) from FinLength - CbExtension down to the
        ' pleat bottom, so it spans HemFlare; with HemFlare 0 it has zero length.
        dpPoint1.X = -(gdBodyWidth + udtSetting.SeamAll)
        dpPoint1.Y = FinLength - udtSetting.CbExtension
        dpPoint2.X = -(gdBodyWidth + udtSetting.SeamAll)
        dpPoint2.Y = FinLength - HemFlare - udtSetting.CbExtension
        Call DrawHemlineSeam(dpPoint1, dpPoint2)

    End Sub

    ''' <summary>
    ''' Adds up the lengths of selected entities whose kind is 1, 8 or 3; other kinds add nothing.
    ''' The total is multiplied by udtGlobal.dUnits, rounded to three places and shown with the unit
    ''' abbreviation in frmFullScreen.lblCmd. Lengths 2.5 and 1.25 with dUnits 2.54 give 3.75 x 2.54
    ''' = 9.525, shown as 9.525, a space and sUnitsAbr.
    ''' </summary>
    Friend Sub GetSelectedLengths()

        Dim lThisEHANDLE As Long
        Dim lThisEntityType As Long
        Dim lSelectionCount As Long
        Dim gdCLineLength As Double
        Dim dLineLength As Double
        Dim dArcLength As Double
        Dim dTotalLength As Double
        Dim i As Long

        lThisEHANDLE = -1

        lSelectionCount = gActiveCAD.GetSelectionCount()
        bReturnVal = gActiveCAD.FirstSelected(lThisEHANDLE)

        ' The loop runs GetSelectionCount times and steps with NextSelected. With nothing selected
        ' it does not run, and the reading is 0.
        For i = 0 To lSelectionCount - 1

            lThisEntityType = gActiveCAD.GetKind(lThisEHANDLE)

            ' Each branch zeroes the two length variables it does not fill, so only the current
            ' entity's length joins the total; otherwise a value left from an earlier entity would
            ' be added again.
            If lThisEntityType = 1 Then
                'get the length of the entity and increment the totallength variable
                bReturnVal = gActiveCAD.EntityLength(lThisEHANDLE, dLineLength)
                dArcLength = 0
                gdCLineLength = 0
            ElseIf lThisEntityType = 8 Then
                'get the length of the entity and increment the totallength variable
                bReturnVal = gActiveCAD.EntityLength(lThisEHANDLE, dArcLength)
                dLineLength = 0
                gdCLineLength = 0
            ElseIf lThisEntityType = 3 Then
                'get the length of the entity and increment the totallength variable
                bReturnVal = gActiveCAD.EntityLength(lThisEHANDLE, gdCLineLength)
                dArcLength = 0
                dLineLength = 0
            Else
                dLineLength = 0
                dArcLength = 0
                gdCLineLength = 0
            End If

            dTotalLength = dTotalLength + dLineLength + dArcLength + gdCLineLength
            bReturnVal = gActiveCAD.NextSelected(lThisEHANDLE)

        Next

        Dim Reading As String
        Reading = CStr(Math.Round(dTotalLength * udtGlobal.dUnits, 3).ToString & " " & udtGlobal.sUnitsAbr).ToString
        ' Shown under the full screen's toolbar, where its Measure button asks for it.
        frmFullScreen.lblCmd.Text = Reading

    End Sub

    ''' <summary>
    ''' Marks the bust point with a 0.125 colMarking circle at x = -udtSetting.DartPtHorz and y =
    ''' udtMeas.Cf + 2.75 - DartPtVert + BustAdj. With Cf 16, DartPtVert 10 and BustAdj 0.5 the
    ''' centre is at y 9.25.
    ''' </summary>
    Friend Sub DrawBustPt(ByVal BustAdj As Double)
        Dim lEHANDLE As Long
        Dim dpCenter As Point2d
        Dim dpOutside As Point2d

        dpCenter.X = -udtSetting.DartPtHorz
        dpCenter.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj

        dpOutside.X = dpCenter.X
        dpOutside.Y = dpCenter.Y - 0.125

        Call AddCircleBP(dpCenter, dpOutside)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' Same circle as DrawBustPt but placed from udtShell. X is -BustApex (dividing by 1 leaves it
    ''' unchanged) and Y is Cf + 2.75 - BustDepth + BustAdj.
    ''' </summary>
    Friend Sub DrawSloperBustPt(ByVal BustAdj As Double)
        Dim lEHANDLE As Long
        Dim dpCenter As Point2d
        Dim dpOutside As Point2d

        dpCenter.X = -(udtShell.BustApex / 1)
        dpCenter.Y = udtMeas.Cf + 2.75 - udtShell.BustDepth + BustAdj

        dpOutside.X = dpCenter.X
        dpOutside.Y = dpCenter.Y - 0.125

        Call AddCircleBP(dpCenter, dpOutside)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' Mirrors the entities of layer lLayerNum in place about a vertical line through the centre of
    ''' their zoomed extent. It zooms to the selection, reads the view corners, and uses their
    ''' midpoint plus a point one unit straight above it as the mirror line. Afterwards
    ''' ZoomPreviousTool brings back the earlier view and glCurrUserTool is set to 0.
    ''' </summary>
    Friend Sub FlipSelected(ByVal lLayerNum As Integer)

        Dim ZoomStartPoint As Point2d
        Dim ZoomEndPoint As Point2d
        Dim ZoomCenter As Point2d
        Dim MirrorPt As Point2d

        Try
            gActiveCAD.SetPreviewMode(False)
            Dim bReturn As Boolean
            bReturn = gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            bReturn = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturn = gActiveCAD.SelectAll()

            gActiveCAD.ZoomSelectedTool()
            Call GetCurrentZoomBP(ZoomStartPoint, ZoomEndPoint)

            'zoom to the selection, get the center of the zoom
            ZoomCenter.X = ZoomStartPoint.X + ((ZoomEndPoint.X - ZoomStartPoint.X) / 2)
            ' Zoom corners (2, 4) and (10, 12) give a centre of (6, 8) and a second mirror point
            ' of (6, 9). Both points share X, so the mirror line is vertical.
            ZoomCenter.Y = ZoomStartPoint.Y + ((ZoomEndPoint.Y - ZoomStartPoint.Y) / 2)

            MirrorPt.X = ZoomCenter.X
            MirrorPt.Y = ZoomCenter.Y + 1

            Call MirrorSelectedBP(ZoomCenter, MirrorPt, False)
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bReturn = gActiveCAD.DeSelectAll()
            ' The zoom served only to measure the selection's extent, so the previous view is
            ' restored once the centre has been used.
            gActiveCAD.ZoomPreviousTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

            glCurrUserTool = 0

        Catch ex As Exception

            Dim sProc As String

            sProc = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProc, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Mirrors everything SelectAll picks up through CADAll about a vertical line through the
    ''' centre of the zoomed extent. It uses the same centre and second-point steps as FlipSelected,
    ''' then zooms to show the whole drawing. No layer filter is set, so no single layer is singled
    ''' out.
    ''' </summary>
    Friend Sub FlipVerticalForPrint()

        Dim ZoomStartPoint As Point2d
        Dim ZoomEndPoint As Point2d
        Dim ZoomCenter As Point2d
        Dim MirrorPt As Point2d
        Try
            gActiveCAD.SetPreviewMode(False)
            Dim bReturn As Boolean

            ' The selection is made through CADAll, while the zoom, mirror and deselect calls go
            ' through gActiveCAD.
            bReturn = CADAll.SelectAll()

            gActiveCAD.ZoomSelectedTool()
            Call GetCurrentZoomBP(ZoomStartPoint, ZoomEndPoint)

            ZoomCenter.X = ZoomStartPoint.X + ((ZoomEndPoint.X - ZoomStartPoint.X) / 2)
            ZoomCenter.Y = ZoomStartPoint.Y + ((ZoomEndPoint.Y - ZoomStartPoint.Y) / 2)

            MirrorPt.X = ZoomCenter.X
            MirrorPt.Y = ZoomCenter.Y + 1

            Call MirrorSelectedBP(ZoomCenter, MirrorPt, False)

            bReturn = gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()

            gActiveCAD.SetPreviewMode(True)

            glCurrUserTool = 0

        Catch ex As Exception

            Dim sProc As String

            sProc = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProc, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Scales every entity on layer lLayerNum with ScaleSelectedBP, passing dpP0 and ScalePoint
    ''' unchanged, but only when SelectAll succeeds. Afterwards the view zooms to the whole drawing
    ''' instead of redrawing in place.
    ''' </summary>
    Friend Sub ScaleSelectedPieces(ByVal lLayerNum As Integer, ByRef dpP0 As Point2d, ByRef ScalePoint As Point2d)

        Try
            gActiveCAD.SetPreviewMode(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()

            If bReturnVal = True Then
                Call ScaleSelectedBP(dpP0, ScalePoint)
            End If

            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception

            Dim sProc As String

            sProc = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProc, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Draws a colMarking line with a 0.125 CircleMarking circle at each end. CircleMarking already
    ''' recolours its circle, so the fetch-last and recolour after each call set the same colour
    ''' again.
    ''' </summary>
    Friend Sub DrawDOGS(ByRef dpP0 As Point2d, ByRef dpP1 As Point2d)
        Dim lEHANDLE As Long

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
        Call CircleMarking(dpP0)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
        Call CircleMarking(dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

    End Sub

    ''' <summary>
    ''' Moves every entity on lLayerNum to lNewLayer and recolours it lNewColor. It does not set the
    ''' current layer and has no error handler, so an exception from a CAD call reaches the caller.
    ''' </summary>
    Friend Sub ChangeSelectedLayer(ByVal lLayerNum As Integer, ByVal lNewLayer As Integer, ByVal lNewColor As System.Drawing.Color)
        Dim lEntityFound As Long
        lEntityFound = -1
        'DE-SELECT ALL JUST IN CASE
        gActiveCAD.SetPreviewMode(False)
        bReturnVal = gActiveCAD.DeSelectAll()
        bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        bReturnVal = gActiveCAD.SelectAll()

        bReturnVal = gActiveCAD.FirstSelected(lEntityFound)

        ' FirstSelected fills the handle before the loop, so the body handles that first entity
        ' before NextSelected moves on.
        Do While bReturnVal = True
            Call gActiveCAD.SetLayer(lEntityFound, lNewLayer)
            Call gActiveCAD.SetColor(lEntityFound, lNewColor)
            bReturnVal = gActiveCAD.NextSelected(lEntityFound)
        Loop

        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        bReturnVal = gActiveCAD.DeSelectAll()
        gActiveCAD.ZoomAllTool()
        gActiveCAD.SetPreviewMode(True)
    End Sub

    ''' <summary>
    ''' Moves all entities on lOldLayerNum to lNewLayerNum and leaves their colours as they are;
    ''' unlike ChangeSelectedLayer, it does not switch preview mode.
    ''' </summary>
    Friend Sub ChangeJumpsuitLayers(ByVal lOldLayerNum As Integer, ByVal lNewLayerNum As Integer)
        Dim lEntityFound As Long
        lEntityFound = -1
        'DE-SELECT ALL JUST IN CASE
        bReturnVal = gActiveCAD.DeSelectAll()
        bReturnVal = gActiveCAD.SetSelectionFilter(-1, lOldLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        bReturnVal = gActiveCAD.SelectAll()

        bReturnVal = gActiveCAD.FirstSelected(lEntityFound)
        ' The first entity is moved before the loop. Inside the loop, each NextSelected result is
        ' tested before the move, so the final false return moves nothing.
        If bReturnVal = True Then Call gActiveCAD.SetLayer(lEntityFound, lNewLayerNum)


        Do While bReturnVal = True
            bReturnVal = gActiveCAD.NextSelected(lEntityFound)
            If bReturnVal = True Then Call gActiveCAD.SetLayer(lEntityFound, lNewLayerNum)

        Loop

        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        bReturnVal = gActiveCAD.DeSelectAll()
        gActiveCAD.ZoomAllTool()
    End Sub

    ''' <summary>
    ''' Moves every entity on lLayerNum to lNewLayer with colour lNewColor, using the same filter
    ''' and preview sequence as the move routines. The walk runs only when SelectAll succeeds, and
    ''' any exception goes to GeneralError. ChangeLayersPM below performs the same steps.
    ''' </summary>
    Friend Sub ChangeLayers(ByVal lLayerNum As Long, ByVal lNewLayer As Long, ByVal lNewColor As System.Drawing.Color)

        Dim bReturn As Boolean
        Dim lEntity As Long

        lEntity = -1

        Try

            gActiveCAD.SetPreviewMode(False)
            bReturn = gActiveCAD.DeSelectAll()
            ' The -1 handle sets the current layer to the old layer lLayerNum, not lNewLayer, and
            ' nothing later in this routine changes it.
            gActiveCAD.SetLayer(-1, lLayerNum)
            bReturn = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturn = gActiveCAD.SelectAll()

            If bReturn = True Then

                bReturn = gActiveCAD.FirstSelected(lEntity)
                Do While bReturn = True
                    gActiveCAD.SetLayer(lEntity, lNewLayer)
                    gActiveCAD.SetColor(lEntity, lNewColor)
                    bReturn = gActiveCAD.NextSelected(lEntity)
                Loop

            End If

            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bReturn = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception

            Dim sProc As String
            sProc = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProc, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Same steps, arguments and error handling as ChangeLayers. lEntity is not preset to -1 here;
    ''' FirstSelected receives it before it is read.
    ''' </summary>
    Friend Sub ChangeLayersPM(ByVal lLayerNum As Long, ByVal lNewLayer As Long, ByVal lNewColor As System.Drawing.Color)

        Dim bReturn As Boolean
        Dim lEntity As Long

        Try
            gActiveCAD.SetPreviewMode(False)
            bReturn = gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            bReturn = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturn = gActiveCAD.SelectAll()

            If bReturn = True Then

                bReturn = gActiveCAD.FirstSelected(lEntity)
                Do While bReturn = True
                    gActiveCAD.SetLayer(lEntity, lNewLayer)
                    gActiveCAD.SetColor(lEntity, lNewColor)
                    bReturn = gActiveCAD.NextSelected(lEntity)
                Loop

            End If

            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bReturn = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception

            Dim sProc As String
            sProc = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProc, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Applies lLineType to the entity whose handle is in the global glEHandle0. Nothing here looks
    ''' the handle up, so the caller must have stored the intended handle there first.
    ''' </summary>
    Friend Sub SetLineType(ByVal lLineType As Integer)
        'set the line type for the current entity - note: call select current entity first
        gActiveCAD.SetCurrentEntity(glEHandle0)
        gActiveCAD.SetLineType(glEHandle0, lLineType)
    End Sub

    ''' <summary>
    ''' Circle marking with its second point 0.0625 below dpP0, half the offset CircleMarking uses.
    ''' </summary>
    Friend Sub SmallCircleMarking(ByRef dpP0 As Point2d)
        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d

        dpPoint1.X = dpP0.X
        dpPoint1.Y = dpP0.Y - 0.0625
        Call AddCircleBP(dpP0, dpPoint1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' Circle marking with its second point 0.03125 below dpP0, a quarter of CircleMarking's
    ''' offset.
    ''' </summary>
    Friend Sub TinyCircleMarking(ByRef dpP0 As Point2d)
        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d

        dpPoint1.X = dpP0.X
        dpPoint1.Y = dpP0.Y - 0.03125
        Call AddCircleBP(dpP0, dpPoint1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' Draws the same two crossing 0.125 lines through CenterPt as DrawXMarking.
    ''' </summary>
    Friend Sub XMarking(ByRef CenterPt As Point2d)
        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d
        Dim dpPoint2 As Point2d

        dpPoint1.X = CenterPt.X - 0.125
        dpPoint1.Y = CenterPt.Y - 0.125
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X + 0.125
        dpPoint1.Y = CenterPt.Y - 0.125
        dpPoint2.X = CenterPt.X - 0.125
        dpPoint2.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' Square outline 0.125 across, 0.0625 on each side of CenterPt, made of four colMarking lines.
    ''' </summary>
    Friend Sub SmallRectangleMarking(ByRef CenterPt As Point2d)
        'draw small box
        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d
        Dim dpPoint2 As Point2d

        dpPoint1.X = CenterPt.X - 0.0625
        dpPoint1.Y = CenterPt.Y + 0.0625
        dpPoint2.X = CenterPt.X + 0.0625
        dpPoint2.Y = CenterPt.Y + 0.0625
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)


        dpPoint1.X = CenterPt.X - 0.0625
        dpPoint1.Y = CenterPt.Y + 0.0625
        dpPoint2.X = CenterPt.X - 0.0625
        dpPoint2.Y = CenterPt.Y - 0.0625
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X + 0.0625
        dpPoint1.Y = CenterPt.Y + 0.0625
        dpPoint2.X = CenterPt.X + 0.0625
        dpPoint2.Y = CenterPt.Y - 0.0625
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X - 0.0625
        dpPoint1.Y = CenterPt.Y - 0.0625
        dpPoint2.X = CenterPt.X + 0.0625
        dpPoint2.Y = CenterPt.Y - 0.0625
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' A 0.25 notch from CenterPt toward +X. RightNotch runs toward -X, TopNotch toward -Y and
    ''' BottomNotch toward +Y, each starting at CenterPt.
    ''' </summary>
    Friend Sub LeftNotch(ByRef CenterPt As Point2d)
        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d
        dpPoint1.X = CenterPt.X + 0.25
        dpPoint1.Y = CenterPt.Y
        Call AddLineBP(CenterPt, dpPoint1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    Friend Sub RightNotch(ByRef CenterPt As Point2d)
        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d
        dpPoint1.X = CenterPt.X - 0.25
        dpPoint1.Y = CenterPt.Y
        Call AddLineBP(CenterPt, dpPoint1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' From (5, 10) this notch ends at (5, 9.75).
    ''' </summary>
    Friend Sub TopNotch(ByRef CenterPt As Point2d)
        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d
        dpPoint1.X = CenterPt.X
        dpPoint1.Y = CenterPt.Y - 0.25
        Call AddLineBP(CenterPt, dpPoint1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' From (5, 10) this notch ends at (5, 10.25).
    ''' </summary>
    Friend Sub BottomNotch(ByRef CenterPt As Point2d)
        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d

        dpPoint1.X = CenterPt.X
        dpPoint1.Y = CenterPt.Y + 0.25
        Call AddLineBP(CenterPt, dpPoint1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
    End Sub

    ''' <summary>
    ''' Four colMarking lines crossing at CenterPt: two slanted ones built with LinePt and Locate,
    ''' then a horizontal and a vertical one, each running 0.125 on both sides of the centre.
    ''' </summary>
    Friend Sub StarMarking(ByRef CenterPt As Point2d)
        Dim lEHANDLE As Long
        Dim dpPoint1 As Point2d
        Dim dpPoint2 As Point2d

        dpPoint1.X = CenterPt.X - 0.125
        dpPoint1.Y = CenterPt.Y
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y
        Dim dpPoint3 As Point2d
        Dim dpPoint4 As Point2d
        ' LinePt starts at the centre, is aimed at dpPoint1 0.125 to the left, and is given 0.125
        ' and 45 degrees (converted by DEG2RAD) to place dpPoint3. Locate then takes the point
        ' 0.25 from dpPoint3 along the line through the centre, so the line reaches past the
        ' centre.
        Call LinePt(CenterPt, dpPoint1, 0.125, DEG2RAD(45), dpPoint3)
        Call Locate(dpPoint3, CenterPt, 0.25, dpPoint4)


        Call AddLineBP(dpPoint3, dpPoint4)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X - 0.125
        dpPoint1.Y = CenterPt.Y
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y
        ' The second slanted line repeats these steps with -45 degrees.
        Call LinePt(CenterPt, dpPoint1, 0.125, DEG2RAD(-45), dpPoint3)
        Call Locate(dpPoint3, CenterPt, 0.25, dpPoint4)


        Call AddLineBP(dpPoint3, dpPoint4)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        dpPoint1.X = CenterPt.X - 0.125
        dpPoint1.Y = CenterPt.Y
        dpPoint2.X = CenterPt.X + 0.125
        dpPoint2.Y = CenterPt.Y
        ' dpPoint1 and dpPoint2 are only used as ends from here on; above, dpPoint2 was set but
        ' only dpPoint1 fed LinePt.
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)


        dpPoint1.X = CenterPt.X
        dpPoint1.Y = CenterPt.Y + 0.125
        dpPoint2.X = CenterPt.X
        dpPoint2.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpPoint1, dpPoint2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

    End Sub

    ''' <summary>
    ''' Rotates every entity on lLayerNum about dpP0 by dAngle degrees, converted to radians by
    ''' DEG2RAD before RotateSelectedBP. It has no error handler and calls the rotation without
    ''' checking SelectAll's result.
    ''' </summary>
    Friend Sub RotatePieces(ByVal lLayerNum As Long, ByVal dpP0 As Point2d, ByVal dAngle As Double)
        Dim bReturn As Boolean

        gActiveCAD.SetPreviewMode(False)
        bReturn = gActiveCAD.DeSelectAll()
        gActiveCAD.SetLayer(-1, lLayerNum)
        bReturn = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        bReturn = gActiveCAD.SelectAll()

        Call RotateSelectedBP(dpP0, DEG2RAD(dAngle))

        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        bReturn = gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True)

    End Sub

    ''' <summary>
    ''' Boning centre line in colPleats with line type 41, the same styling as DrawPleatCenter.
    ''' </summary>
    Friend Sub DrawBoningCenter(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLineType As Integer
        Dim lEHANDLE As Long
        lLineType = 41

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colPleats)
        gActiveCAD.SetLineType(lEHANDLE, lLineType)

    End Sub

    ''' <summary>
    ''' Arc version of DrawBoningCenter through three points, with the same colour and line type.
    ''' </summary>
    Friend Sub DrawBoningCenterCurve(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        Dim lLineType As Integer
        Dim lEHANDLE As Long
        lLineType = 41

        Call AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colPleats)
        gActiveCAD.SetLineType(lEHANDLE, lLineType)

    End Sub

    ''' <summary>
    ''' Draws centre back darts for seated figures only. There are two or three darts at fractions
    ''' of CbNeck, each with lines from CbNeckPt.X 0.5 above and below the dart height to a point
    ''' dCBTorsoDartPosition across. A second set on the other side of CbNeckPt.X is added only when
    ''' udtStyle.BClosure is 4. The neckline and style-name checks below end the routine before any
    ''' drawing.
    ''' </summary>
    Friend Sub DrawCenterBackDarts(ByVal CbNeckPt As Point2d, ByVal CbNeck As Double)

        Dim dCBTorsoDartPosition As Double
        Dim RDartPoint As Point2d
        Dim LDartPoint As Point2d
        Dim CDartPoint As Point2d
        Dim DartPoint As Point2d

        Select Case udtStyle.BNeckline
            Case 7, 8, 9, 14
                Exit Sub
        End Select

        Select Case udtStyle.StyleName
            Case "Strapless", "Victorian", "Corset 3", "Strapped", "Capelet"
                Exit Sub
        End Select

        ' Figures that are not seated get nothing from this routine.
        If udtMeas.SeatedFigure = True Then

            ' BDarts 5 to 8 use the stored BTorsoDartPosition. Any other value puts the point a
            ' quarter of BWidth across, so BWidth 14 gives 3.5.
            Select Case udtStyle.BDarts
                Case 5 To 8
                    dCBTorsoDartPosition = udtSetting.BTorsoDartPosition
                Case Else
                    dCBTorsoDartPosition = (udtMeas.BWidth / 2) / 2
            End Select

            'left dart
            DartPoint.X = CbNeckPt.X + dCBTorsoDartPosition
            ' Heights are CbNeck x 3/4, 1/2 and 1/4 measured from y 0, not offsets from
            ' CbNeckPt.Y. CbNeck 16 puts the darts at 12, 8 and 4.
            DartPoint.Y = CbNeck * 3 / 4
            CDartPoint.X = CbNeckPt.X
            CDartPoint.Y = DartPoint.Y
            RDartPoint.X = CbNeckPt.X
            ' The two lines of each dart start at CbNeckPt.X 0.5 above and 0.5 below the dart
            ' height, so each dart is 1 unit wide at its base; a dart at height 12 starts at 12.5
            ' and 11.5.
            RDartPoint.Y = DartPoint.Y + 0.5
            LDartPoint.X = RDartPoint.X
            LDartPoint.Y = DartPoint.Y - 0.5

            Call DrawDartLeg(RDartPoint, DartPoint)
            Call DrawDartLeg(LDartPoint, DartPoint)
            Call DrawDartCenter(CDartPoint, DartPoint)
            DartPoint.Y = CbNeck * 1 / 2
            CDartPoint.X = CbNeckPt.X
            CDartPoint.Y = DartPoint.Y
            RDartPoint.X = CbNeckPt.X
            RDartPoint.Y = DartPoint.Y + 0.5
            LDartPoint.X = RDartPoint.X
            LDartPoint.Y = DartPoint.Y - 0.5
            Call DrawDartLeg(RDartPoint, DartPoint)
            Call DrawDartLeg(LDartPoint, DartPoint)
            Call DrawDartCenter(CDartPoint, DartPoint)

            ' The third, lowest dart is drawn only when the style has no back torso darts.
            If udtStyle.NumBTorsoDarts = 0 Then
                DartPoint.Y = CbNeck * 1 / 4
                CDartPoint.X = CbNeckPt.X
                CDartPoint.Y = DartPoint.Y
                RDartPoint.X = CbNeckPt.X
                RDartPoint.Y = DartPoint.Y + 0.5
                LDartPoint.X = RDartPoint.X
                LDartPoint.Y = DartPoint.Y - 0.5
                Call DrawDartLeg(RDartPoint, DartPoint)
                Call DrawDartLeg(LDartPoint, DartPoint)
                Call DrawDartCenter(CDartPoint, DartPoint)
            End If

            ' The second set reuses the same heights and rules, with the point at CbNeckPt.X -
            ' dCBTorsoDartPosition.
            If udtStyle.BClosure = 4 Then
                'right dart
                DartPoint.X = CbNeckPt.X - dCBTorsoDartPosition
                DartPoint.Y = CbNeck * 3 / 4
                CDartPoint.X = CbNeckPt.X
                CDartPoint.Y = DartPoint.Y
                RDartPoint.X = CbNeckPt.X
                RDartPoint.Y = DartPoint.Y + 0.5
                LDartPoint.X = RDartPoint.X
                LDartPoint.Y = DartPoint.Y - 0.5

                Call DrawDartLeg(RDartPoint, DartPoint)
                Call DrawDartLeg(LDartPoint, DartPoint)
                Call DrawDartCenter(CDartPoint, DartPoint)
                DartPoint.Y = CbNeck * 1 / 2
                CDartPoint.X = CbNeckPt.X
                CDartPoint.Y = DartPoint.Y
                RDartPoint.X = CbNeckPt.X
                RDartPoint.Y = DartPoint.Y + 0.5
                LDartPoint.X = RDartPoint.X
                LDartPoint.Y = DartPoint.Y - 0.5
                Call DrawDartLeg(RDartPoint, DartPoint)
                Call DrawDartLeg(LDartPoint, DartPoint)
                Call DrawDartCenter(CDartPoint, DartPoint)

                If udtStyle.NumBTorsoDarts = 0 Then
                    DartPoint.Y = CbNeck * 1 / 4
                    CDartPoint.X = CbNeckPt.X
                    CDartPoint.Y = DartPoint.Y
                    RDartPoint.X = CbNeckPt.X
                    RDartPoint.Y = DartPoint.Y + 0.5
                    LDartPoint.X = RDartPoint.X
                    LDartPoint.Y = DartPoint.Y - 0.5
                    Call DrawDartLeg(RDartPoint, DartPoint)
                    Call DrawDartLeg(LDartPoint, DartPoint)
                    Call DrawDartCenter(CDartPoint, DartPoint)
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Draws a colMarking line and labels it with whatever gsPieceName holds, so the caller must
    ''' set that global first. The label goes at x = dTextPlace, 0.125 above dpP0. dpP0 is ByVal, so
    ''' moving it for the label leaves the caller's point alone.
    ''' </summary>
    Friend Sub DrawSloperMarkings(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dTextPlace As Double)
        Dim lEHANDLE As Long

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)
        dpP0.X = dTextPlace
        dpP0.Y = dpP0.Y + 0.125
        Call AddText(dpP0, gsPieceName, 0, udtText.TextHeight)

    End Sub

    ''' <summary>
    ''' Draws a colMarking knee line and labels it "Knee Line", which also sets gsPieceName to that
    ''' text. The label sits 0.125 above dpP0: 1 to the right for the Sailor style and 2 to the left
    ''' for every other style. From (10, 20) that is (11, 20.125) or (8, 20.125).
    ''' </summary>
    Friend Sub DrawKneeline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)

        Dim lEHANDLE As Long

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        gsPieceName = "Knee Line"
        Select Case udtStyle.StyleName
            Case "Sailor"
                dpP0.X = dpP0.X + 1
            Case Else
                dpP0.X = dpP0.X - 2
        End Select

        dpP0.Y = dpP0.Y + 0.125
        Call AddText(dpP0, gsPieceName, 0, udtText.TextHeight)

    End Sub

    ''' <summary>
    ''' Draws the back knee line, then, for seated figures, two arcs bowing 0.5 to either side of
    ''' its midpoint. Last it adds a "Knee line" label 2 right of and 0.125 above dpP0, unless the
    ''' style is No Inseam. The Side Panel, Panel and Convertible styles keep only the line, because
    ''' they leave before both the arcs and the label.
    ''' </summary>
    Friend Sub DrawBackKneeline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim dpMid As Point2d
        Dim dpArcMid As Point2d
        Dim dpArcPoint As Point2d
        Dim lEHANDLE As Long

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

        Select Case udtStyle.StyleName
            Case "Side Panel", "Panel", "Convertible"
                Exit Sub
        End Select

        ' Both arcs pass through the line's midpoint shifted 0.5 down and 0.5 up, so they bow to
        ' opposite sides of the straight line.
        If udtMeas.SeatedFigure = True Then
            Call LocateMid(dpP0, dpP1, dpMid)

            Select Case giGarmentType
                Case 5  'skirt
                    ' In these cases the arcs end 0.5 below and above dpP1 instead of at dpP1, so
                    ' the two curves are apart at that end. Otherwise both arcs share dpP0 and
                    ' dpP1 and meet at both ends.
                    If udtStyle.StyleName = "Princess" Or udtStyle.BDarts = 5 Or udtStyle.BDarts = 6 Or udtStyle.BDarts = 7 Then
                        'double pleat curve for vertical
                        dpArcPoint.X = dpP1.X
                        dpArcPoint.Y = dpP1.Y - 0.5
                        dpArcMid.X = dpMid.X
                        dpArcMid.Y = dpMid.Y - 0.5
                        Call DrawArcMarkings(dpP0, dpArcMid, dpArcPoint)
                        dpArcPoint.Y = dpP1.Y + 0.5
                        dpArcMid.X = dpMid.X
                        dpArcMid.Y = dpMid.Y + 0.5
                        Call DrawArcMarkings(dpP0, dpArcMid, dpArcPoint)
                    Else
                        dpArcMid.X = dpMid.X
                        dpArcMid.Y = dpMid.Y - 0.5
                        Call DrawArcMarkings(dpP0, dpArcMid, dpP1)
                        dpArcMid.X = dpMid.X
                        dpArcMid.Y = dpMid.Y + 0.5
                        Call DrawArcMarkings(dpP0, dpArcMid, dpP1)
                    End If
                Case Else
                    ' Garment types other than 5 choose between the same two shapes using the
                    ' LDarts text instead of the style name and BDarts.
                    Select Case udtStyleText.LDarts
                        Case "Princess"
                            dpArcPoint.X = dpP1.X
                            dpArcPoint.Y = dpP1.Y - 0.5
                            dpArcMid.X = dpMid.X
                            dpArcMid.Y = dpMid.Y - 0.5
                            Call DrawArcMarkings(dpP0, dpArcMid, dpArcPoint)
                            dpArcPoint.Y = dpP1.Y + 0.5
                            dpArcMid.X = dpMid.X
                            dpArcMid.Y = dpMid.Y + 0.5
                            Call DrawArcMarkings(dpP0, dpArcMid, dpArcPoint)
                        Case Else
                            dpArcMid.X = dpMid.X
                            dpArcMid.Y = dpMid.Y - 0.5
                            Call DrawArcMarkings(dpP0, dpArcMid, dpP1)
                            dpArcMid.X = dpMid.X
                            dpArcMid.Y = dpMid.Y + 0.5
                            Call DrawArcMarkings(dpP0, dpArcMid, dpP1)
                    End Select
            End Select
        End If

        ' The label is placed 2 right of and 0.125 above dpP0, and gsPieceName keeps the label
        ' text afterwards.
        If udtStyle.StyleName <> "No Inseam" Then
            gsPieceName = "Knee line"
            dpP0.X = dpP0.X + 2
            dpP0.Y = dpP0.Y + 0.125
            Call AddText(dpP0, gsPieceName, 0, udtText.TextHeight)
        End If

    End Sub

    ''' <summary>
    ''' Draws four lines on layer 108 in colLFront and four on layer 112 in colLBack, with ends up
    ''' to 10 from CenterPt. It then shifts layer 112 by (-25, 0) with SeparatePieces. Because 112
    ''' is one of the layers SeparatePieces records, this also sets gdSloperXOffset to -25 and
    ''' gdSloperYOffset to 0.
    ''' </summary>
    Friend Sub TestRectangle(ByRef CenterPt As Point2d)
        Dim dpP1 As Point2d
        Dim dpP2 As Point2d

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y + 10
        dpP2.X = CenterPt.X + 10
        dpP2.Y = CenterPt.Y + 10
        Call AddLineBP(dpP1, dpP2)
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y + 10
        dpP2.X = CenterPt.X - 10
        dpP2.Y = CenterPt.Y - 10
        Call AddLineBP(dpP1, dpP2)
        dpP1.X = CenterPt.X + 10
        dpP1.Y = CenterPt.Y + 10
        dpP2.X = CenterPt.X + 10
        dpP2.Y = CenterPt.Y - 10
        Call AddLineBP(dpP1, dpP2)
        dpP1.X = CenterPt.X - 10
        dpP1.Y = CenterPt.Y - 10
        dpP2.X = CenterPt.X + 10
        dpP2.Y = CenterPt.Y - 10
        Call AddLineBP(dpP1, dpP2)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        dpP1.X = CenterPt.X + 10
        dpP1.Y = CenterPt.Y + 10
        dpP2.X = CenterPt.X
        dpP2.Y = CenterPt.Y + 10
        Call AddLineBP(dpP1, dpP2)
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y + 10
        dpP2.X = CenterPt.X - 10
        dpP2.Y = CenterPt.Y - 10
        Call AddLineBP(dpP1, dpP2)
        dpP1.X = CenterPt.X + 10
        dpP1.Y = CenterPt.Y + 10
        dpP2.X = CenterPt.X
        dpP2.Y = CenterPt.Y - 10
        Call AddLineBP(dpP1, dpP2)
        dpP1.X = CenterPt.X - 10
        dpP1.Y = CenterPt.Y - 10
        dpP2.X = CenterPt.X
        dpP2.Y = CenterPt.Y - 10
        Call AddLineBP(dpP1, dpP2)

        dpP1.X = -25
        dpP1.Y = 0
        Call SeparatePieces(112, dpP1)

    End Sub

    ''' <summary>
    ''' Draws a colMarking line from dpP0 straight along Y by dSeamAll x iIncrement: bAdd True adds
    ''' to Y and False subtracts. With SeamAll 0.625 and iIncrement 2, (3, 5) gives (3, 6.25) or (3,
    ''' 3.75).
    ''' </summary>
    Friend Sub DrawVerticalCenterSeams(ByVal dpP0 As Point2d, ByVal dSeamAll As Double, ByVal bAdd As Boolean, ByVal iIncrement As Integer)

        Dim lEHANDLE As Long
        Dim dpP1 As Point2d

        Select Case bAdd
            Case True
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + (dSeamAll * iIncrement)
            Case Else
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y - (dSeamAll * iIncrement)
        End Select
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

    End Sub

    ''' <summary>
    ''' Same length rule as DrawVerticalCenterSeams, but added to or subtracted from X. With 0.625 x
    ''' 2, (3, 5) gives (4.25, 5) or (1.75, 5).
    ''' </summary>
    Friend Sub DrawHorzCenterSeams(ByVal dpP0 As Point2d, ByVal dSeamAll As Double, ByVal bAdd As Boolean, ByVal iIncrement As Integer)

        Dim lEHANDLE As Long
        Dim dpP1 As Point2d

        Select Case bAdd
            Case True
                dpP1.X = dpP0.X + (dSeamAll * iIncrement)
                dpP1.Y = dpP0.Y
            Case Else
                dpP1.X = dpP0.X - (dSeamAll * iIncrement)
                dpP1.Y = dpP0.Y
        End Select
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEHANDLE)
        gActiveCAD.SetCurrentEntity(lEHANDLE)
        gActiveCAD.SetColor(lEHANDLE, colMarking)

    End Sub

    ''' <summary>
    ''' Chooses how far to shift the front pieces from garment type, style name and hemline sweep;
    ''' every branch that writes dpOffset sets Y to 0. When HemlineSweep is neither 1 nor 2 and no
    ''' named style applies, nothing writes dpOffset and it keeps the caller's value. With HemFlare
    ''' 4, sweep 2 gives X = -(3 + 4) = -7.
    ''' </summary>
    Friend Sub GetSeparatePiecesFrontOffset(ByRef dpOffset As Point2d)
        Select Case giGarmentType
            Case 8
                Select Case udtStyle.StyleName

                    ' Asymmetrical is the one case with a positive X, shifting by +3.
                    Case "Asymmetrical"
                        dpOffset.X = 3
                        dpOffset.Y = 0
                    Case "Petticoat"
                        dpOffset.X = -(3 + udtSetting.HemFlare)
                        dpOffset.Y = 0
                    ' Hoop Skirt uses a fixed -40 for garment type 8 and skips the sweep check.
                    Case "Hoop Skirt"
                        dpOffset.X = -40
                        dpOffset.Y = 0
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case 1
                                dpOffset.X = -3
                                dpOffset.Y = 0
                            Case 2
                                dpOffset.X = -(3 + udtSetting.HemFlare)
                                dpOffset.Y = 0
                        End Select
                End Select
            Case 3, 5
                Select Case udtStyle.StyleName
                    Case "Asymmetrical"
                        dpOffset.X = 3
                        dpOffset.Y = 0
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case 1
                                dpOffset.X = -3
                                dpOffset.Y = 0
                            Case 2
                                dpOffset.X = -(3 + udtSetting.HemFlare)
                                dpOffset.Y = 0
                        End Select

                End Select
            Case Else
                Select Case udtStyle.HemlineSweep
                    Case 1
                        dpOffset.X = -3
                        dpOffset.Y = 0
                    Case 2
                        dpOffset.X = -(3 + udtSetting.HemFlare)
                        dpOffset.Y = 0
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Chooses how far to shift the back pieces, mostly as the hip width from GetHip scaled or
    ''' widened by the hem flare. The choice depends on garment type, component flag, hemline sweep,
    ''' FDarts and style name. Every branch that writes dpOffset sets Y to 0. Under the final Case
    ''' Else, a sweep other than 1 or 2 writes nothing and leaves the caller's value.
    ''' </summary>
    Friend Sub GetSeparatePiecesBackOffset(ByRef dpOffset As Point2d)

        Dim HipWidth As Double
        Dim HipDepth As Double

        ' HipWidth feeds most branches below. With HipWidth 20, the normal-sweep default under
        ' garment type 8 gives -10.
        Call GetHip(HipWidth, HipDepth)

        Select Case giGarmentType
            Case 8
                Select Case udtStyle.HemlineSweep
                    Case 2
                        Select Case udtStyle.StyleName
                            Case "S1104-C", "S1104-W"
                                Select Case udtStyle.NumGores
                                    Case 2
                                        ' Two gores add four times the flare, other counts one and
                                        ' a half times. HipWidth 20 and HemFlare 3 give -32 or
                                        ' -24.5.
                                        dpOffset.X = -(HipWidth + (udtSetting.HemFlare * 4))
                                        dpOffset.Y = 0
                                    Case Else
                                        dpOffset.X = -(HipWidth + (udtSetting.HemFlare * 1.5))
                                        dpOffset.Y = 0
                                End Select
                            Case Else

                                dpOffset.X = -(HipWidth + udtSetting.HemFlare)
                                dpOffset.Y = 0
                        End Select
                    Case Else  'normal bottom sweep
                        Select Case udtStyle.StyleName
                            Case "S1104-C", "S1104-W"
                                dpOffset.X = -(HipWidth)
                                dpOffset.Y = 0
                            Case "S1110-C", "S1110-W", "S1108-W", "S1108-C"
                                ' These styles scale with the gathered waist instead of the hip.
                                ' SkirtGathers 2, WaistCir 28 and WaistEase 1 give -(2 x 29 / 3),
                                ' about -19.33.
                                dpOffset.X = -(udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 3)
                                dpOffset.Y = 0
                            Case "Box Pleats"
                                dpOffset.X = -(HipWidth * 3.5)
                                dpOffset.Y = 0
                            Case "Slinky"
                                dpOffset.X = -(HipWidth)
                                dpOffset.Y = 0
                            Case "Trouser Pleats"
                                dpOffset.X = -(3 + udtSetting.PleatWidth)
                                dpOffset.Y = 0
                            Case "Petticoat", "Sunburst", "Double U Yoke", "X Yoke", "U Yoke with Pleat"
                                dpOffset.X = -(HipWidth * 1.5)
                                dpOffset.Y = 0
                            Case "Scarf Hem"
                                dpOffset.X = -(HipWidth * 2.5)
                                dpOffset.Y = 0
                            Case Else
                                dpOffset.X = -(HipWidth / 2)
                                dpOffset.Y = 0
                        End Select
                End Select

            Case 5  'straight skirt front
                'set the distance to separate the pieces 
                Select Case udtStyle.FDarts
                    Case 8, 9, 12
                        dpOffset.X = -6
                        dpOffset.Y = 0
                    Case 13
                        dpOffset.X = -10
                        dpOffset.Y = 0
                    Case 11
                        dpOffset.X = -(udtSetting.HemFlare * 4)
                        dpOffset.Y = 0
                    Case Else
                        dpOffset.X = -4
                        dpOffset.Y = 0
                End Select

                ' Overalls replaces whatever the FDarts switch above chose with -7.
                Select Case udtStyle.StyleName
                    Case "Overalls"
                        dpOffset.X = -7
                        dpOffset.Y = 0

                End Select
            Case 3  'straight skirt back
                ' Component flag 5 repeats most of the garment type 8 offsets. Every other flag
                ' goes by FDarts and the hemline sweep.
                Select Case giComponentFlag
                    Case 5  'underlining
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                Select Case udtStyle.StyleName
                                    Case "S1104-C", "S1104-W"
                                        Select Case udtStyle.NumGores
                                            Case 2
                                                dpOffset.X = -(HipWidth + (udtSetting.HemFlare * 4))
                                                dpOffset.Y = 0
                                            Case Else
                                                dpOffset.X = -(HipWidth + (udtSetting.HemFlare * 1.5))
                                                dpOffset.Y = 0
                                        End Select
                                    Case Else

                                        dpOffset.X = -(HipWidth + udtSetting.HemFlare)
                                        dpOffset.Y = 0
                                End Select
                            Case Else  'normal bottom sweep
                                Select Case udtStyle.StyleName
                                    Case "S1104-C", "S1104-W"
                                        Select Case udtStyle.NumGores
                                            Case 2
                                                dpOffset.X = -(HipWidth)
                                                dpOffset.Y = 0
                                            Case Else
                                                dpOffset.X = -(HipWidth / 2)
                                                dpOffset.Y = 0
                                        End Select
                                    Case "Box Pleats"
                                        dpOffset.X = -(HipWidth * 3.5)
                                        dpOffset.Y = 0
                                    Case "Slinky"
                                        dpOffset.X = -(HipWidth)
                                        dpOffset.Y = 0
                                    Case "Trouser Pleats"
                                        dpOffset.X = -(3 + udtSetting.PleatWidth)
                                        dpOffset.Y = 0
                                    Case "Petticoat"
                                        dpOffset.X = -(HipWidth * 1.5)
                                        dpOffset.Y = 0
                                    Case "Scarf Hem"
                                        dpOffset.X = -(HipWidth * 2.5)
                                        dpOffset.Y = 0
                                    Case "Gathered"
                                        dpOffset.X = -(udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 3)
                                        dpOffset.Y = 0
                                    Case Else
                                        dpOffset.X = -(HipWidth / 2)
                                        dpOffset.Y = 0
                                End Select
                        End Select
                    Case Else
                        Select Case udtStyle.FDarts
                            Case 8, 9, 12
                                Select Case udtStyle.HemlineSweep
                                    Case 2
                                        dpOffset.X = -(udtSetting.HemFlare * 4)
                                        dpOffset.Y = 0
                                    Case Else
                                        dpOffset.X = -6
                                        dpOffset.Y = 0
                                End Select
                            Case 13
                                dpOffset.X = -10
                                dpOffset.Y = 0
                            Case 11
                                dpOffset.X = -(udtSetting.HemFlare * 4)
                                dpOffset.Y = 0
                            Case Else
                                Select Case udtStyle.HemlineSweep
                                    Case 2
                                        dpOffset.X = -(udtSetting.HemFlare * 4)
                                        dpOffset.Y = 0
                                    Case Else
                                        dpOffset.X = -4
                                        dpOffset.Y = 0
                                End Select
                        End Select
                End Select
            Case Else
                Select Case udtStyle.HemlineSweep
                    Case 1
                        Select Case udtStyle.FDarts

                            Case 11
                                ' Flag 2 takes eight times HemFlare against three times for other
                                ' flags, so HemFlare 2 gives -16 or -6.
                                If giComponentFlag = 2 Then 'lining flirt
                                    dpOffset.X = -(udtSetting.HemFlare * 8)
                                    dpOffset.Y = 0
                                Else
                                    dpOffset.X = -(udtSetting.HemFlare * 3)
                                    dpOffset.Y = 0
                                End If
                            'front fishtail
                            Case 13
                                dpOffset.X = -(HipWidth + 4)
                                dpOffset.Y = 0

                            Case Else
                                Select Case udtStyleText.HemShape
                                    Case "Scarf Hem"
                                        dpOffset.X = -(HipWidth + 10)
                                        dpOffset.Y = 0
                                    Case Else
                                        If giComponentFlag = 2 Then 'lining 
                                            If udtStyle.StyleName = "Classic Vest" Then
                                                dpOffset.X = -HipWidth
                                                dpOffset.Y = 0
                                            ElseIf udtStyle.StyleName = "Cape" Then
                                                dpOffset.X = -(HipWidth * 2)
                                                dpOffset.Y = 0
                                            Else
                                                dpOffset.X = -(HipWidth + 3)
                                                dpOffset.Y = 0
                                            End If
                                        Else
                                            Select Case udtStyle.StyleName
                                                Case "Slant Seam", "Cape"
                                                    dpOffset.X = -(HipWidth + 10)
                                                    dpOffset.Y = 0
                                                Case "Oversized", "Oversized Shirt", "Caftan", "Casual", "Casual Shirt", "Capelet", "Jeans"
                                                    dpOffset.X = -(HipWidth)
                                                    dpOffset.Y = 0
                                                Case Else
                                                    dpOffset.X = -(HipWidth / 1.5)
                                                    dpOffset.Y = 0
                                            End Select
                                        End If
                                End Select

                        End Select
                    ' For sweep 2, FDarts 3, 8, 9 and 12 add 1.5 x HemFlare to the hip width, 13
                    ' adds 2 x, and any other value 1 x. HipWidth 20 and HemFlare 3 give -24.5,
                    ' -26 and -23.
                    Case 2
                        Select Case udtStyle.FDarts
                            Case 3, 8, 9, 12
                                dpOffset.X = -(HipWidth + (udtSetting.HemFlare * 1.5))
                                dpOffset.Y = 0
                            Case 13
                                dpOffset.X = -(HipWidth + (udtSetting.HemFlare * 2))
                                dpOffset.Y = 0
                            Case Else
                                dpOffset.X = -(HipWidth + udtSetting.HemFlare)
                                dpOffset.Y = 0
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Draws a side vent or side placket extension at the front side seam, and only when
    ''' giFBodySide is 0; other values draw nothing. It sets the current layer and colour and fixes
    ''' the top corner VentPoint1. It then builds an outline VentWidth toward -X down to the hem,
    ''' adds a marking line, the hem line, and, for plain hems, the vent's hem seam.
    ''' </summary>
    Friend Sub DrawFrontSideVent(ByVal FinLength As Double, ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d, ByVal FSideHem As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        Dim dpPoint1 As Point2d
        Dim dpPoint2 As Point2d
        Dim VentWidth As Double
        Dim VentHeight As Double

        ' FSideHem is ByVal, so lowering its Y by FrontHemDepth (or half of it for shape 9)
        ' changes only the local hem point that every later step uses. FrontHemDepth 2 moves a hem
        ' at y 0 to -2 or -1.
        Select Case udtStyle.HemShape
            Case 5
                FSideHem.Y = FSideHem.Y - udtSetting.FrontHemDepth
            Case 9
                FSideHem.Y = FSideHem.Y - (udtSetting.FrontHemDepth / 2)
        End Select

        If giFBodySide = 0 Then    'side is center front

            ' Any hem treatment, centre front extension, tummy adjustment or hem shape other than
            ' 1 makes the vent's hem seam height SeamAll; only the plain case uses HemWidth.
            If udtStyle.HemlineTreatment > 0 Or udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Or udtStyle.HemShape <> 1 Then

                VentHeight = udtSetting.SeamAll
            Else

                VentHeight = udtSetting.HemWidth
            End If

            If udtStyle.StyleName = "Side Placket" Then
                ' Placket width is two button widths plus 0.375 plus the seam allowance, so
                ' ButtonWidth 0.5 and SeamAll 0.625 give 2.0.
                VentWidth = ((udtSetting.ButtonWidth * 2) + 0.375) + udtSetting.SeamAll
            Else
                VentWidth = udtSetting.PleatWidth
            End If

            gActiveCAD.SetLayer(-1, iLayerNum)
            gActiveCAD.SetColor(-1, LayerColor)

            Dim VentPoint1 As Point2d
            Dim VentPoint3 As Point2d
            Dim VentPoint4 As Point2d

            Select Case udtStyle.WaistFit
                Case 3
                    If udtStyle.StyleName = "Side Placket" Then
                        VentPoint1.X = FSideHip.X
                        VentPoint1.Y = FSideWaist.Y
                    Else
                        'kick pleat
                        VentPoint1.X = FSideHip.X
                        VentPoint1.Y = FinLength + udtSetting.KickPleatHeight
                    End If
                Case Else
                    ' When the pleat top, FinLength + KickPleatHeight, is greater than the hip's
                    ' Y, the top corner is found from the hip, waist and rise; otherwise it sits
                    ' above the hem point at the pleat top.
                    If FinLength + udtSetting.KickPleatHeight > FSideHip.Y Then
                        If udtStyle.StyleName = "Side Placket" Then
                            VentPoint1.X = FSideHip.X
                            VentPoint1.Y = 0
                        Else
                            Dim RiseFromHip As Double
                            Dim SPp1 As Point2d
                            ' RiseFromHip is how far the pleat top passes the hip: FinLength 22
                            ' and KickPleatHeight 6 against hip Y 25 give 3. LocatePtArc gets the
                            ' hip, a point 0.25 above it, the waist and that distance.
                            RiseFromHip = (FinLength + udtSetting.KickPleatHeight) - FSideHip.Y
                            SPp1.X = FSideHip.X
                            SPp1.Y = FSideHip.Y + 0.25
                            Call LocatePtArc(FSideHip, SPp1, FSideWaist, RiseFromHip, VentPoint1)
                        End If
                    Else
                        VentPoint1.X = FSideHem.X
                        VentPoint1.Y = FinLength + udtSetting.KickPleatHeight
                    End If
            End Select

            ' VentPoint3 and VentPoint4 sit VentWidth toward -X from the hem point, at the top
            ' corner's height and at the hem. Hem (10, 0) with width 2 and top 28 gives (8, 28)
            ' and (8, 0).
            VentPoint3.X = FSideHem.X - VentWidth
            VentPoint3.Y = VentPoint1.Y
            VentPoint4.X = VentPoint3.X
            VentPoint4.Y = FSideHem.Y

            Call AddLineBP(VentPoint1, VentPoint3)
            Call AddLineBP(VentPoint3, VentPoint4)

            If udtStyle.StyleName = "Side Placket" Then
                Call LocateMid(VentPoint1, VentPoint3, dpPoint1)
                Call LocateMid(FSideHem, VentPoint4, dpPoint2)
                Call DrawMarkings(dpPoint1, dpPoint2)
            Else
                ' For a kick pleat the marking runs from hip X at KickPleatHeight above the hem
                ' down to the hem point.
                dpPoint1.X = FSideHip.X
                dpPoint1.Y = FSideHem.Y + udtSetting.KickPleatHeight
                Call DrawMarkings(dpPoint1, FSideHem)

            End If

            ' Only the plain hem, meaning no treatment, shape 1, no tummy adjustment and no centre
            ' front extension, gets a coloured hemline between the vent and the side hem. Any
            ' other case draws a line in the current colour.
            If (udtStyle.HemlineTreatment = 0 And udtStyle.HemShape = 1 And udtSetting.TummyAdj = 0 And udtSetting.CfExtension = 0) Then
                Call DrawHemline(VentPoint4, FSideHem)
            Else
                Call AddLineBP(VentPoint4, FSideHem)
            End If

            Select Case udtStyle.HemlineTreatment
                Case 0  'none
                    ' The hem seam is two lines: one down by VentHeight at SeamAll inside
                    ' VentPoint4, then one across from the hem point's X at that depth to the same
                    ' inner X.
                    If (udtSetting.SeamAll > 0 And udtStyle.HemShape = 1) Then
                        dpPoint1.X = VentPoint4.X - udtSetting.SeamAll
                        dpPoint1.Y = VentPoint4.Y
                        dpPoint2.X = dpPoint1.X
                        dpPoint2.Y = VentPoint4.Y - VentHeight
                        Call DrawHemlineSeam(dpPoint1, dpPoint2)    'vent seam at hemline of CF piece (close vent seam)
                        dpPoint1.X = FSideHem.X
                        dpPoint1.Y = FSideHem.Y - VentHeight
                        dpPoint2.X = VentPoint4.X - udtSetting.SeamAll
                        dpPoint2.Y = dpPoint1.Y
                        Call DrawHemlineSeam(dpPoint1, dpPoint2)    'vent seam at hemline of CF piece (close vent seam)
                    End If
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Back-side counterpart of DrawFrontSideVent: the vent builds toward +X from the hem point,
    ''' and the routine runs whatever giFBodySide holds. When the pleat top is above the hip, its
    ''' top corner is set to (hip X, 0) without the LocatePtArc step, and the placket width counts
    ''' one button width.
    ''' </summary>
    Friend Sub DrawBackSideVent(ByVal FinLength As Double, ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d, ByVal BSideHem As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        Dim dpPoint1 As Point2d
        Dim dpPoint2 As Point2d
        Dim VentHeight As Double
        Dim VentWidth As Double


        Select Case udtStyle.HemShape
            Case 5
                BSideHem.Y = BSideHem.Y - udtSetting.FrontHemDepth
            Case 9
                BSideHem.Y = BSideHem.Y - (udtSetting.FrontHemDepth / 2)
        End Select

        If udtStyle.HemlineTreatment > 0 Or udtSetting.CbExtension <> 0 Or udtSetting.TummyAdj > 0 Or udtStyle.HemShape <> 1 Then
            ' Hem shape 6 keeps HemWidth for the vent height, although it falls in the non-plain
            ' branch.
            If udtStyle.HemShape = 6 Then
                VentHeight = udtSetting.HemWidth
            Else
                VentHeight = udtSetting.SeamAll
            End If
        Else
            VentHeight = udtSetting.HemWidth
        End If

        If udtStyle.StyleName = "Side Placket" Then
            ' ButtonWidth 0.5 and SeamAll 0.625 give 0.5 + 0.375 + 0.625 = 1.5.
            VentWidth = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        Else
            VentWidth = udtSetting.PleatWidth
        End If

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Dim VentPoint1 As Point2d
        Dim VentPoint3 As Point2d
        Dim VentPoint4 As Point2d

        Select Case udtStyle.WaistFit
            Case 3
                If udtStyle.StyleName = "Side Placket" Then
                    VentPoint1.X = BSideHip.X
                    VentPoint1.Y = BSideWaist.Y
                Else
                    'kick pleat
                    VentPoint1.X = BSideHip.X
                    VentPoint1.Y = FinLength + udtSetting.KickPleatHeight
                End If
            Case Else
                If FinLength + udtSetting.KickPleatHeight > BSideHip.Y Then
                    VentPoint1.X = BSideHip.X
                    VentPoint1.Y = 0
                Else
                    VentPoint1.X = BSideHem.X
                    VentPoint1.Y = FinLength + udtSetting.KickPleatHeight
                End If
        End Select
        VentPoint3.X = BSideHem.X + VentWidth
        VentPoint3.Y = VentPoint1.Y
        VentPoint4.X = VentPoint3.X
        VentPoint4.Y = BSideHem.Y

        Call AddLineBP(VentPoint1, VentPoint3)
        Call AddLineBP(VentPoint3, VentPoint4)

        If udtStyle.StyleName = "Side Placket" Then
            Call LocateMid(VentPoint1, VentPoint3, dpPoint1)
            Call LocateMid(BSideHem, VentPoint4, dpPoint2)
            Call DrawMarkings(dpPoint1, dpPoint2)
        Else
            dpPoint1.X = BSideHip.X
            dpPoint1.Y = BSideHem.Y + udtSetting.KickPleatHeight
            Call DrawMarkings(dpPoint1, BSideHem)
        End If

        'side clipping
        If udtStyle.HemlineTreatment = 0 And udtStyle.HemShape = 1 Or udtStyle.HemShape = 4 And udtSetting.TummyAdj = 0 Or udtStyle.HemShape = 6 And udtSetting.CbExtension = 0 Then
            Call DrawHemline(VentPoint4, BSideHem)
        Else
            Call AddLineBP(VentPoint4, BSideHem)
        End If

        Select Case udtStyle.HemlineTreatment   'draw hem seam if center bottom is not a fold
            Case 0
                ' The hem seam is drawn for shape 1 with a seam allowance, and for shapes 4 and 6
                ' even when SeamAll is 0. Its offsets run toward +X from VentPoint4.
                If (udtSetting.SeamAll > 0 And udtStyle.HemShape = 1) Or udtStyle.HemShape = 4 Or udtStyle.HemShape = 6 Then
                    dpPoint1.X = VentPoint4.X + udtSetting.SeamAll
                    dpPoint1.Y = VentPoint4.Y
                    dpPoint2.X = dpPoint1.X
                    dpPoint2.Y = VentPoint4.Y - VentHeight
                    Call DrawHemlineSeam(dpPoint1, dpPoint2) 'vent seam at hemline (close vent seam)
                    dpPoint1.X = BSideHem.X
                    dpPoint1.Y = BSideHem.Y - VentHeight
                    dpPoint2.X = VentPoint4.X + udtSetting.SeamAll
                    dpPoint2.Y = dpPoint1.Y
                    Call DrawHemlineSeam(dpPoint1, dpPoint2) 'vent seam at hemline (close vent seam)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Looks up the layer number and colour for a pattern piece from iPattern, giGarmentType and
    ''' giComponentFlag, returns them through the ByRef arguments, and makes them the current layer
    ''' and colour. A combination with no matching case leaves iLayerNum and LayerColor as the
    ''' caller passed them, and those values are still applied, for example iPattern 1 with garment
    ''' type 3 and component flag 4.
    ''' </summary>
    Friend Sub GetLayer(ByRef iLayerNum As Integer, ByRef LayerColor As System.Drawing.Color, ByVal iPattern As Integer)

        Select Case iPattern
            Case 1 ' Front
                Select Case giGarmentType
                    Case 1, 2, 4, 7 'dresses pants shirt jacket
                        ' Only iPattern 1 and 7 check component flag 2 for garment types 1, 2, 4
                        ' and 7. iPattern 2, 8, 3 and 4 give one layer for those types whatever
                        ' the flag.
                        Select Case giComponentFlag
                            Case 2          'lining
                                iLayerNum = 129
                                LayerColor = colFacingFront
                            Case Else
                                iLayerNum = 100
                                LayerColor = colUFront
                        End Select
                    Case 3  'skirt
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = 100
                                LayerColor = colUFront
                            Case 5
                                iLayerNum = 108
                                LayerColor = colLFront
                        End Select
                    Case 8  'petticoat
                        iLayerNum = 108
                        LayerColor = colLFront
                End Select
            Case 2 ' Back
                Select Case giGarmentType
                    Case 1, 2, 4, 7 'dresses pants shirt jacket
                        iLayerNum = 104
                        LayerColor = colUBack
                    Case 3  'skirt
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = 104
                                LayerColor = colUBack
                            Case 5
                                iLayerNum = 112
                                LayerColor = colLBack
                        End Select
                    Case 8  'petticoat
                        iLayerNum = 112
                        LayerColor = colLBack
                End Select
            Case 7  ' Side Front
                Select Case giGarmentType
                    Case 1, 2, 4, 7  'dresses shirt pants jacket
                        Select Case giComponentFlag
                            Case 2          'lining
                                iLayerNum = 177
                                LayerColor = colFacingSideFront
                            Case Else
                                iLayerNum = 102
                                LayerColor = colUSFront
                        End Select
                    Case 3  'skirt
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = 102
                                LayerColor = colUSFront
                            Case 5
                                iLayerNum = 109
                                LayerColor = colLSFront
                        End Select
                    Case 8  'petticoat
                        iLayerNum = 109
                        LayerColor = colLSFront
                End Select
            Case 8  ' Side Back
                Select Case giGarmentType
                    Case 1, 2, 4, 7  'dresses shirt pants jacket
                        iLayerNum = 105
                        LayerColor = colUSBack

                    Case 3  'skirt
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = 105
                                LayerColor = colUSBack
                            Case 5
                                iLayerNum = 113
                                LayerColor = colLSBack
                        End Select
                    Case 8  'petticoat
                        iLayerNum = 113
                        LayerColor = colLSBack

                End Select

            Case 3  ' Center Front
                Select Case giGarmentType
                    Case 1, 2, 4, 7 'dresses shirt pants jacket
                        iLayerNum = 101
                        LayerColor = colUCFront
                    Case 3  'skirt
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = 101
                                LayerColor = colUCFront
                            Case 5
                                iLayerNum = 111
                                LayerColor = colLCFront
                        End Select
                    Case 8  'petticoat
                        iLayerNum = 111
                        LayerColor = colLCFront
                End Select
            Case 4  ' Center Back
                Select Case giGarmentType
                    Case 1, 2, 4, 7 'dresses shirt pants jacket
                        iLayerNum = 107
                        LayerColor = colUCBack
                    Case 3  'skirt
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = 107
                                LayerColor = colUCBack
                            Case 5
                                iLayerNum = 115
                                LayerColor = colLCBack
                        End Select
                    Case 8  'petticoat
                        iLayerNum = 115
                        LayerColor = colLCBack
                End Select
            Case 5  ' Split Side Front
                Select Case giGarmentType
                    ' iPattern 5 and 6 list garment type 3 with the others, and all of them go by
                    ' component flag.
                    Case 1, 2, 3, 4, 7
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = 103
                                LayerColor = colUSSFront
                            Case 5
                                iLayerNum = 110
                                LayerColor = colLSSFront
                        End Select
                    Case 8  'petticoat
                        iLayerNum = 110
                        LayerColor = colLSSFront
                End Select
            Case 6  ' Split Side Back
                Select Case giGarmentType
                    Case 1, 2, 3, 4, 7
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = 106
                                LayerColor = colUSSBack
                            Case 5
                                iLayerNum = 114
                                LayerColor = colLSSBack
                        End Select

                    Case 8  'petticoat
                        iLayerNum = 114
                        LayerColor = colLSSBack
                End Select
            ' iPattern 9 to 16 ignore garment type and component flag and always get one fixed
            ' layer and colour each.
            Case 9  ' Front Yoke
                iLayerNum = 131
                LayerColor = colYFront

            Case 10 ' Back Yoke
                iLayerNum = 132
                LayerColor = colYBack

            Case 11 ' Side Front Yoke
                iLayerNum = 133
                LayerColor = colYSFront

            Case 12 ' Side Back Yoke
                iLayerNum = 134
                LayerColor = colYSBack

            Case 13  ' Facing Front (Lining)
                iLayerNum = 129
                LayerColor = colFacingFront

            Case 15 ' Facing Back (Lining)
                iLayerNum = 139
                LayerColor = colFacingBack

            Case 14 ' Facing Side Front (Lining)
                iLayerNum = 177
                LayerColor = colFacingSideFront
            Case 16 ' Facing Side Back (Lining)
                iLayerNum = 178
                LayerColor = colFacingSideBack

        End Select
        ' These two calls run after the lookup whether or not a case matched.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
    End Sub

    ''' <summary>
    ''' Adds a 2 by 2 square with two labels on layer 214 in colMarking, to the right of the
    ''' existing drawing, then zooms to everything and calls CreateBlocks on gActiveCAD. In an empty
    ''' drawing the square is centred on (0, 0). Otherwise its centre is one unit right of the
    ''' zoomed extent's right edge at y 0, so a right edge at X 30 gives centre (31, 0) and a square
    ''' from 30 to 32.
    ''' </summary>
    Friend Sub PrintRectangle()
        Dim cpCentrePoint As Point2d = New Point2d
        Dim dpPoint1 As Point2d = New Point2d
        Dim dpPoint2 As Point2d = New Point2d
        Dim ZoomStartPoint As Point2d = New Point2d
        Dim ZoomEndPoint As Point2d = New Point2d

        gActiveCAD.SetLayer(-1, 214)
        gActiveCAD.SetColor(-1, colMarking)

        ' SelectAll followed by ZoomSelectedTool fits the view to the selected drawing, so
        ' GetCurrentZoomBP returns its extent; the selection is cleared near the end.
        If gActiveCAD.IsDrawingEmpty = False Then
            bReturnVal = gActiveCAD.SelectAll()
            gActiveCAD.ZoomSelectedTool()
            Call GetCurrentZoomBP(ZoomStartPoint, ZoomEndPoint)

            cpCentrePoint.X = ZoomEndPoint.X + 1
            cpCentrePoint.Y = 0
        End If

        dpPoint1.X = cpCentrePoint.X - 1
        dpPoint1.Y = cpCentrePoint.Y + 1
        dpPoint2.X = cpCentrePoint.X + 1
        dpPoint2.Y = cpCentrePoint.Y + 1
        Call AddLineBP(dpPoint1, dpPoint2)

        dpPoint1.X = cpCentrePoint.X - 1
        dpPoint1.Y = cpCentrePoint.Y + 1
        dpPoint2.X = cpCentrePoint.X - 1
        dpPoint2.Y = cpCentrePoint.Y - 1
        Call AddLineBP(dpPoint1, dpPoint2)

        dpPoint1.X = cpCentrePoint.X + 1
        dpPoint1.Y = cpCentrePoint.Y + 1
        dpPoint2.X = cpCentrePoint.X + 1
        dpPoint2.Y = cpCentrePoint.Y - 1
        Call AddLineBP(dpPoint1, dpPoint2)

        dpPoint1.X = cpCentrePoint.X - 1
        dpPoint1.Y = cpCentrePoint.Y - 1
        dpPoint2.X = cpCentrePoint.X + 1
        dpPoint2.Y = cpCentrePoint.Y - 1
        Call AddLineBP(dpPoint1, dpPoint2)

        dpPoint1.X = cpCentrePoint.X - 0.5
        dpPoint1.Y = cpCentrePoint.Y
        ' gsPieceName is overwritten by each label, so it holds "2 in (5 cm)" after this routine.
        gsPieceName = "Print Calibration Test"
        Call AddText(dpPoint1, gsPieceName, 0, udtText.TextHeight)

        dpPoint1.Y = cpCentrePoint.Y - 0.25
        gsPieceName = "2 in (5 cm)"
        Call AddText(dpPoint1, gsPieceName, 0, udtText.TextHeight)

        bReturnVal = gActiveCAD.DeSelectAll()
        gActiveCAD.ZoomAllTool()
        Call CreateBlocks(gActiveCAD)

    End Sub

End Module
