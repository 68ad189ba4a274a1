' Stand-in for the CAD engine control CADEngine.NET.CADControl, an outside CAD system that is not
' to be had here and is not rebuilt. This plain control keeps the entities the program adds
' (lines, arcs, circles, parabolas, points, text, symbol references) with handle, layer, colour,
' line type and width, text, symbol placement and xdata; walks and selects them; transforms them;
' paints them scaled to fit; saves them as a picture (SaveBitmap) and as plain text (SaveLAS,
' LoadLAS, LoadDXFDefs); and prints them. The geometry that the drafting code asks of it (points
' along lines, arcs and entities, line-arc intersections, arc data, centres, lengths, extents) is
' computed for real. Symbols whose definition files are not here are blank placeholders.
' Units: drawing units as the program passes them; every angle is in radians, counter-clockwise.
' An arc is given by three points on it (start, a point between, end); a circle by its centre and
' a point on it; a parabola by start, control point and end (a quadratic Bezier span).
Imports System.Drawing.Drawing2D
Imports System.Globalization
Imports System.IO

Namespace CADEngine.NET

    ''' <summary>Entity kinds as GetKind returns them (callers test 1 line, 7 text, 8 arc, 14 symbol).</summary>
    Public Enum CADObjectKind As Long
        CADNoKind = 0
        CADLineKind = 1
        CADCircleKind = 2
        CADParabolaKind = 3
        CADPointKind = 4
        CADTextKind = 7
        CADArcKind = 8
        CADSymbolKind = 14
    End Enum

    Friend Structure PointD
        Friend X, Y As Double
        Friend Sub New(dX As Double, dY As Double)
            X = dX : Y = dY
        End Sub
    End Structure

    ''' <summary>Affine map x' = M11 x + M12 y + DX, y' = M21 x + M22 y + DY.</summary>
    Friend Structure Affine
        Friend M11, M12, M21, M22, DX, DY As Double
        Friend Sub New(a As Double, b As Double, c As Double, d As Double, tx As Double, ty As Double)
            M11 = a : M12 = b : M21 = c : M22 = d : DX = tx : DY = ty
        End Sub
        Friend Shared Function Identity() As Affine
            Return New Affine(1, 0, 0, 1, 0, 0)
        End Function
        Friend Function Apply(x As Double, y As Double) As PointD
            Return New PointD(M11 * x + M12 * y + DX, M21 * x + M22 * y + DY)
        End Function
        ''' <summary>This map applied after m.</summary>
        Friend Function Times(m As Affine) As Affine
            Return New Affine(M11 * m.M11 + M12 * m.M21, M11 * m.M12 + M12 * m.M22, M21 * m.M11 + M22 * m.M21,
                              M21 * m.M12 + M22 * m.M22, M11 * m.DX + M12 * m.DY + DX, M21 * m.DX + M22 * m.DY + DY)
        End Function
        Friend Shared Function Translate(tx As Double, ty As Double) As Affine
            Return New Affine(1, 0, 0, 1, tx, ty)
        End Function
        Friend Shared Function Rotate(cx As Double, cy As Double, dAngle As Double) As Affine
            Dim c As Double = Math.Cos(dAngle), s As Double = Math.Sin(dAngle)
            Return New Affine(c, -s, s, c, cx - c * cx + s * cy, cy - s * cx - c * cy)
        End Function
        Friend Shared Function ScaleAt(cx As Double, cy As Double, sx As Double, sy As Double) As Affine
            Return New Affine(sx, 0, 0, sy, cx - sx * cx, cy - sy * cy)
        End Function
        Friend Shared Function Mirror(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Affine
            Dim dLen As Double = Math.Sqrt((x2 - x1) ^ 2 + (y2 - y1) ^ 2)
            If dLen = 0 Then Return Identity()
            Dim ux As Double = (x2 - x1) / dLen, uy As Double = (y2 - y1) / dLen
            Dim a As Double = 2 * ux * ux - 1, b As Double = 2 * ux * uy, d As Double = 2 * uy * uy - 1
            Return New Affine(a, b, b, d, x1 - a * x1 - b * y1, y1 - b * x1 - d * y1)
        End Function
    End Structure

    ''' <summary>One entity of the drawing or of a symbol definition.</summary>
    Friend Class CADEntity
        Friend Handle As Long
        Friend Kind As CADObjectKind
        Friend X() As Double = {}
        Friend Y() As Double = {}
        Friend Layer As Long
        Friend Col As Color = Color.Black
        Friend LineType As Integer
        Friend LineWidth As Integer
        Friend Text As String = ""
        Friend TextHeight As Double = 0.25
        Friend FontName As String = "Arial"
        Friend SymName As String = ""
        Friend ScaleX As Double = 1
        Friend ScaleY As Double = 1
        ''' <summary>Text or symbol angle, radians.</summary>
        Friend Angle As Double
        Friend XData As New Dictionary(Of Integer, Long)
        Friend Selected As Boolean
        Friend Erased As Boolean

        Friend Function Clone(lHandle As Long) As CADEntity
            Dim e As CADEntity = CType(MemberwiseClone(), CADEntity)
            e.Handle = lHandle
            e.X = CType(X.Clone(), Double()) : e.Y = CType(Y.Clone(), Double())
            e.XData = New Dictionary(Of Integer, Long)(XData)
            e.Selected = False
            Return e
        End Function
    End Class

    Friend Class CADSymbolDef
        Friend Name As String
        Friend Items As New List(Of CADEntity)
        Friend DoNotExplode As Boolean
    End Class

    ''' <summary>
    ''' The CAD control. A handle of -1 given to a Set... member means the settings for entities
    ''' added next; any other handle names an entity.
    ''' </summary>
    Public Class CADControl
        Inherits System.Windows.Forms.Control

        ''' <summary>Raised when a mouse click has changed the selection.</summary>
        Public Event SelectObjectEvent()

        Private ReadOnly m_colEntities As New List(Of CADEntity)
        Private m_colSection As List(Of CADEntity)
        Private ReadOnly m_dicDefs As New Dictionary(Of String, CADSymbolDef)(StringComparer.OrdinalIgnoreCase)
        Private m_lNextHandle As Long = 1

        ' settings for new entities
        Private m_lLayer As Long
        Private m_colColor As Color = Color.Black
        Private m_iLineType, m_iLineWidth As Integer
        Private m_dTextHeight As Double = 0.25
        Private m_dTextAngle As Double
        Private m_sFont As String = "Arial"

        ' selection filter and locked layers
        Private m_bFilterActive As Boolean
        Private m_lFilterKind, m_lFilterLayer, m_lFilterType, m_lFilterWidth As Long
        Private m_oFilterColor As Object
        Private ReadOnly m_colLocked As New HashSet(Of Long)

        ' view: window in drawing units (min x, min y, max x, max y) and the last paint's scale
        Private m_dWin() As Double
        Private m_dPrevWin() As Double
        Private m_dK As Double = 1, m_dOx, m_dOy As Double
        Private WithEvents m_tmrZoom As New System.Windows.Forms.Timer

        Private m_bConstPoints, m_bHandlePoints, m_bForceExplode, m_bAutoFocus As Boolean
        Private m_lToolId As Long
        ''' <summary>Where the drag of the selection is, in drawing units, while the mouse button is held.</summary>
        Private m_dDrag() As Double
        ''' <summary>The first corner of the zoom window (tool 109), in pixels, once pressed.</summary>
        Private m_ptZoomFrom As Point?
        Private m_colSeam As Color = Color.Black
        Private m_lSeamLayer As Long
        Private m_bPrintAllToBlack, m_bPrintSetup, m_bReprint As Boolean
        Private m_sRestoreFolder As String = ""
        Private m_iPrintLineWidth As Integer
        Private m_eBorder As System.Windows.Forms.BorderStyle = System.Windows.Forms.BorderStyle.None

        Private Shared ReadOnly DASHES() As DashStyle = {DashStyle.Dash, DashStyle.Dot, DashStyle.DashDot, DashStyle.DashDotDot}

        Public Sub New()
            m_colSection = m_colEntities
            ClearSelectionFilter()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property BorderStyle As System.Windows.Forms.BorderStyle
            Get
                Return m_eBorder
            End Get
            Set(value As System.Windows.Forms.BorderStyle)
                m_eBorder = value : Invalidate()
            End Set
        End Property

#Region "Entities"

        Private Function NewEntity(eKind As CADObjectKind, ParamArray dXY() As Double) As CADEntity
            Dim e As New CADEntity With {.Handle = m_lNextHandle, .Kind = eKind, .Layer = m_lLayer, .Col = m_colColor,
                .LineType = m_iLineType, .LineWidth = m_iLineWidth, .TextHeight = m_dTextHeight, .Angle = m_dTextAngle, .FontName = m_sFont}
            m_lNextHandle += 1
            ReDim e.X(dXY.Length \ 2 - 1), e.Y(dXY.Length \ 2 - 1)
            For i As Integer = 0 To e.X.Length - 1
                e.X(i) = dXY(2 * i) : e.Y(i) = dXY(2 * i + 1)
            Next
            m_colSection.Add(e)
            Return e
        End Function

        Private Function Ent(lHandle As Long) As CADEntity
            For Each col As List(Of CADEntity) In Sections()
                For i As Integer = col.Count - 1 To 0 Step -1
                    If col(i).Handle = lHandle Then Return col(i)
                Next
            Next
            Return Nothing
        End Function

        Private Iterator Function Sections() As IEnumerable(Of List(Of CADEntity))
            Yield m_colSection
            If m_colSection IsNot m_colEntities Then Yield m_colEntities
            For Each d As CADSymbolDef In m_dicDefs.Values
                If d.Items IsNot m_colSection Then Yield d.Items
            Next
        End Function

        Private Function SelectedList() As List(Of CADEntity)
            Return m_colEntities.Where(Function(e) e.Selected AndAlso Not e.Erased).ToList()
        End Function

        Public Function AddLine(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Boolean
            NewEntity(CADObjectKind.CADLineKind, x1, y1, x2, y2) : Return True
        End Function

        Public Function AddPoint(x As Double, y As Double) As Boolean
            NewEntity(CADObjectKind.CADPointKind, x, y) : Return True
        End Function

        ''' <summary>Arc through three points: start, a point between, end.</summary>
        Public Function AddArc(x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double) As Boolean
            NewEntity(CADObjectKind.CADArcKind, x1, y1, x2, y2, x3, y3) : Return True
        End Function

        ''' <summary>Circle by its centre and a point on it.</summary>
        Public Function AddCircle(cx As Double, cy As Double, x As Double, y As Double) As Boolean
            NewEntity(CADObjectKind.CADCircleKind, cx, cy, x, y) : Return True
        End Function

        ''' <summary>Parabola span by start, control point and end.</summary>
        Public Function AddParabola(x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double) As Boolean
            NewEntity(CADObjectKind.CADParabolaKind, x1, y1, x2, y2, x3, y3) : Return True
        End Function

        Public Function AddText(x As Double, y As Double, sText As String) As Boolean
            NewEntity(CADObjectKind.CADTextKind, x, y).Text = If(sText, "") : Return True
        End Function

        Public Function AddSymbol(sName As String, x As Double, y As Double) As Boolean
            Return SymbolPlace(sName, x, y)
        End Function

        ''' <summary>Places a reference to the symbol with its reference point at (x, y).</summary>
        Public Function SymbolPlace(sName As String, x As Double, y As Double) As Boolean
            If Not m_dicDefs.ContainsKey(sName) Then m_dicDefs(sName) = New CADSymbolDef With {.Name = sName}
            Dim e As CADEntity = NewEntity(CADObjectKind.CADSymbolKind, x, y)
            e.SymName = sName : e.Angle = 0
            Return True
        End Function

        Public Function First(ByRef lHandle As Long) As Boolean
            Return Walk(m_colSection, -1, False, lHandle)
        End Function

        Public Function [Next](ByRef lHandle As Long) As Boolean
            Return Walk(m_colSection, IndexOf(m_colSection, lHandle), False, lHandle)
        End Function

        Public Function Last(ByRef lHandle As Long) As Boolean
            For i As Integer = m_colSection.Count - 1 To 0 Step -1
                If Not m_colSection(i).Erased Then lHandle = m_colSection(i).Handle : Return True
            Next
            Return False
        End Function

        Public Function FirstSelected(ByRef lHandle As Long) As Boolean
            Return Walk(m_colEntities, -1, True, lHandle)
        End Function

        Public Function NextSelected(ByRef lHandle As Long) As Boolean
            Return Walk(m_colEntities, IndexOf(m_colEntities, lHandle), True, lHandle)
        End Function

        Private Shared Function IndexOf(col As List(Of CADEntity), lHandle As Long) As Integer
            Dim i As Integer = col.FindIndex(Function(e) e.Handle = lHandle)
            Return If(i < 0, col.Count, i)
        End Function

        Private Shared Function Walk(col As List(Of CADEntity), iFrom As Integer, bSelected As Boolean, ByRef lHandle As Long) As Boolean
            For i As Integer = iFrom + 1 To col.Count - 1
                If Not col(i).Erased AndAlso (col(i).Selected OrElse Not bSelected) Then lHandle = col(i).Handle : Return True
            Next
            Return False
        End Function

        Public Function SetCurrentEntity(lHandle As Long) As Boolean
            Return Ent(lHandle) IsNot Nothing
        End Function

        Public Function IsValid(lHandle As Long) As Boolean
            Dim e As CADEntity = Ent(lHandle)
            Return e IsNot Nothing AndAlso Not e.Erased
        End Function

        Public Function GetKind(lHandle As Long) As Long
            Dim e As CADEntity = Ent(lHandle)
            Return If(e Is Nothing, CADObjectKind.CADNoKind, e.Kind)
        End Function

        Public Function GetLayer(lHandle As Long) As Long
            Dim e As CADEntity = Ent(lHandle)
            Return If(e Is Nothing, -1, e.Layer)
        End Function

        Public Function SetLayer(lHandle As Long, lLayer As Long) As Boolean
            If lHandle = -1 Then m_lLayer = lLayer : Return True
            Dim e As CADEntity = Ent(lHandle)
            If e IsNot Nothing Then e.Layer = lLayer
            Return e IsNot Nothing
        End Function

        Public Function SetColor(lHandle As Long, colColor As Color) As Boolean
            If lHandle = -1 Then m_colColor = colColor : Return True
            Dim e As CADEntity = Ent(lHandle)
            If e IsNot Nothing Then e.Col = colColor
            Return e IsNot Nothing
        End Function

        Public Function SetLineType(lHandle As Long, iType As Integer) As Boolean
            If lHandle = -1 Then m_iLineType = iType : Return True
            Dim e As CADEntity = Ent(lHandle)
            If e IsNot Nothing Then e.LineType = iType
            Return e IsNot Nothing
        End Function

        Public Function SetLineWidth(lHandle As Long, iWidth As Integer) As Boolean
            If lHandle = -1 Then m_iLineWidth = iWidth : Return True
            Dim e As CADEntity = Ent(lHandle)
            If e IsNot Nothing Then e.LineWidth = iWidth
            Return e IsNot Nothing
        End Function

        Public Function SetTextHeight(lHandle As Long, dHeight As Double) As Boolean
            If lHandle = -1 Then m_dTextHeight = dHeight : Return True
            Dim e As CADEntity = Ent(lHandle)
            If e IsNot Nothing Then e.TextHeight = dHeight
            Return e IsNot Nothing
        End Function

        ''' <summary>Text angle in radians.</summary>
        Public Function SetTextAngle(lHandle As Long, dAngle As Double) As Boolean
            If lHandle = -1 Then m_dTextAngle = dAngle : Return True
            Dim e As CADEntity = Ent(lHandle)
            If e IsNot Nothing Then e.Angle = dAngle
            Return e IsNot Nothing
        End Function

        Public Function SetTextFont(lHandle As Long, sFont As String) As Boolean
            If lHandle = -1 Then m_sFont = sFont : Return True
            Dim e As CADEntity = Ent(lHandle)
            If e IsNot Nothing Then e.FontName = sFont
            Return e IsNot Nothing
        End Function

        Public Function GetTextString(lHandle As Long) As String
            Dim e As CADEntity = Ent(lHandle)
            Return If(e Is Nothing, "", e.Text)
        End Function

        Public Function GetSymbolName(lHandle As Long) As String
            Dim e As CADEntity = Ent(lHandle)
            Return If(e Is Nothing, "", e.SymName)
        End Function

        Public Function GetSymScale(lHandle As Long, ByRef dScaleX As Double, ByRef dScaleY As Double) As Boolean
            Dim e As CADEntity = Ent(lHandle)
            If e Is Nothing OrElse e.Kind <> CADObjectKind.CADSymbolKind Then Return False
            dScaleX = e.ScaleX : dScaleY = e.ScaleY : Return True
        End Function

        Public Function SetSymScale(lHandle As Long, dScaleX As Double, dScaleY As Double) As Boolean
            Dim e As CADEntity = Ent(lHandle)
            If e Is Nothing OrElse e.Kind <> CADObjectKind.CADSymbolKind Then Return False
            e.ScaleX = dScaleX : e.ScaleY = dScaleY : Return True
        End Function

        ''' <summary>Symbol angle in radians.</summary>
        Public Function GetSymAngle(lHandle As Long) As Double
            Dim e As CADEntity = Ent(lHandle)
            Return If(e Is Nothing, 0, e.Angle)
        End Function

        Public Function SetSymAngle(lHandle As Long, dAngle As Double) As Boolean
            Dim e As CADEntity = Ent(lHandle)
            If e Is Nothing OrElse e.Kind <> CADObjectKind.CADSymbolKind Then Return False
            e.Angle = dAngle : Return True
        End Function

        Public Function GetXData(lHandle As Long, iSlot As Integer) As Long
            Dim e As CADEntity = Ent(lHandle)
            Dim lValue As Long
            If e IsNot Nothing Then e.XData.TryGetValue(iSlot, lValue)
            Return lValue
        End Function

        Public Function SetXData(lHandle As Long, iSlot As Integer, lValue As Long) As Boolean
            Dim e As CADEntity = Ent(lHandle)
            If e IsNot Nothing Then e.XData(iSlot) = lValue
            Return e IsNot Nothing
        End Function

        ''' <summary>Point iIndex of an entity (0 start, 1 second, 2 third; the insertion point of text and symbols is 0).</summary>
        Public Function GetPoint(lHandle As Long, iIndex As Integer, ByRef x As Double, ByRef y As Double) As Boolean
            Dim e As CADEntity = Ent(lHandle)
            If e Is Nothing OrElse e.X.Length = 0 Then Return False
            iIndex = Math.Max(0, Math.Min(iIndex, e.X.Length - 1))
            x = e.X(iIndex) : y = e.Y(iIndex) : Return True
        End Function

        Public Function SetPoint(lHandle As Long, iIndex As Integer, x As Double, y As Double) As Boolean
            Dim e As CADEntity = Ent(lHandle)
            If e Is Nothing OrElse iIndex < 0 OrElse iIndex >= e.X.Length Then Return False
            e.X(iIndex) = x : e.Y(iIndex) = y : Return True
        End Function

        Public Function SetErased(lHandle As Long, bErased As Boolean) As Boolean
            Dim e As CADEntity = Ent(lHandle)
            If e IsNot Nothing Then e.Erased = bErased : e.Selected = False
            Return e IsNot Nothing
        End Function

        Public Sub PurgeErased()
            For Each col As List(Of CADEntity) In Sections().ToList()
                col.RemoveAll(Function(e) e.Erased)
            Next
        End Sub

        Public Sub ClearDrawing()
            m_colEntities.Clear()
            m_colSection = m_colEntities
            Invalidate()
        End Sub

        Public Function IsDrawingEmpty() As Boolean
            Return Not m_colEntities.Any(Function(e) Not e.Erased)
        End Function

        Public Function GetLayerHasData(lLayer As Long) As Boolean
            Return m_colEntities.Any(Function(e) Not e.Erased AndAlso e.Layer = lLayer)
        End Function

        Public Sub SetLayerLock(lLayer As Long, bLocked As Boolean)
            If bLocked Then m_colLocked.Add(lLayer) Else m_colLocked.Remove(lLayer)
        End Sub

#End Region

#Region "Selection"

        Private Function Passes(e As CADEntity) As Boolean
            If e.Erased OrElse m_colLocked.Contains(e.Layer) Then Return False
            If Not m_bFilterActive Then Return True
            If m_lFilterKind <> -1 AndAlso e.Kind <> m_lFilterKind Then Return False
            If m_lFilterLayer <> -1 AndAlso e.Layer <> m_lFilterLayer Then Return False
            If TypeOf m_oFilterColor Is Color AndAlso CType(m_oFilterColor, Color).ToArgb() <> e.Col.ToArgb() Then Return False
            If m_lFilterType <> -1 AndAlso e.LineType <> m_lFilterType Then Return False
            Return m_lFilterWidth = -1 OrElse e.LineWidth = m_lFilterWidth
        End Function

        ''' <summary>Filter on kind, layer, colour (a Color, or -1), line type and width; -1 takes any.</summary>
        Public Function SetSelectionFilter(lKind As Long, lLayer As Long, oColor As Object, lLineType As Long, lLineWidth As Long) As Boolean
            m_lFilterKind = lKind : m_lFilterLayer = lLayer : m_oFilterColor = oColor
            m_lFilterType = lLineType : m_lFilterWidth = lLineWidth
            Return True
        End Function

        Public Sub SetSelectionFilterActive(bActive As Boolean)
            m_bFilterActive = bActive
        End Sub

        Public Sub ClearSelectionFilter()
            SetSelectionFilter(-1, -1, -1, -1, -1)
        End Sub

        ''' <summary>Selects every entity that passes the filter; True when anything is selected.</summary>
        Public Function SelectAll() As Boolean
            For Each e As CADEntity In m_colEntities
                If Passes(e) Then e.Selected = True
            Next
            Invalidate()
            Return IsAnythingSelected()
        End Function

        Public Function DeSelectAll() As Boolean
            For Each e As CADEntity In m_colEntities
                e.Selected = False
            Next
            Invalidate()
            Return True
        End Function

        Public Function SetSelected(lHandle As Long, Optional bSelected As Boolean = True) As Boolean
            Dim e As CADEntity = Ent(lHandle)
            If e Is Nothing OrElse e.Erased Then Return False
            e.Selected = bSelected : Return True
        End Function

        Public Function IsAnythingSelected() As Boolean
            Return m_colEntities.Any(Function(e) e.Selected AndAlso Not e.Erased)
        End Function

        Public Function GetSelectionCount() As Long
            Return SelectedList().Count
        End Function

        Public Function SelectObject(x As Double, y As Double) As Boolean
            Return SetSelected(FindEntity(x, y))
        End Function

        ''' <summary>Selects the entities lying wholly inside the window.</summary>
        Public Function SelectWindow(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Boolean
            Return SelectInBox(x1, y1, x2, y2, False)
        End Function

        ''' <summary>Selects the entities inside or crossing the window.</summary>
        Public Function SelectCrossing(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Boolean
            Return SelectInBox(x1, y1, x2, y2, True)
        End Function

        Private Function SelectInBox(x1 As Double, y1 As Double, x2 As Double, y2 As Double, bCrossing As Boolean) As Boolean
            Dim bAny As Boolean
            For Each e As CADEntity In m_colEntities
                If Not Passes(e) Then Continue For
                Dim b() As Double = EntityBox(e)
                Dim bIn As Boolean = b(0) >= Math.Min(x1, x2) AndAlso b(2) <= Math.Max(x1, x2) AndAlso b(1) >= Math.Min(y1, y2) AndAlso b(3) <= Math.Max(y1, y2)
                Dim bCross As Boolean = b(0) <= Math.Max(x1, x2) AndAlso b(2) >= Math.Min(x1, x2) AndAlso b(1) <= Math.Max(y1, y2) AndAlso b(3) >= Math.Min(y1, y2)
                If bIn OrElse (bCrossing AndAlso bCross) Then e.Selected = True : bAny = True
            Next
            Invalidate()
            Return bAny
        End Function

        ''' <summary>Handle of the entity nearest to (x, y) within a few pixels, or 0.</summary>
        Public Function FindEntity(x As Double, y As Double) As Long
            Dim dTol As Double = If(m_dK > 0, 6 / m_dK, 0.1), dBest As Double = Double.MaxValue, lFound As Long
            For Each top As CADEntity In m_colEntities
                If Not Passes(top) Then Continue For
                Visit(top, Affine.Identity, Sub(e, m)
                                                Dim p As List(Of PointD) = Poly(e, m)
                                                For i As Integer = 0 To p.Count - 1
                                                    Dim d As Double = SegDist(x, y, p(i), p(Math.Min(i + 1, p.Count - 1)))
                                                    If d <= dTol AndAlso d < dBest Then dBest = d : lFound = top.Handle
                                                Next
                                            End Sub)
            Next
            Return lFound
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Dim lTool As Long = m_lToolId
            MyBase.OnMouseDown(e)
            If m_lToolId = 109 AndAlso e.Button = MouseButtons.Left AndAlso Not m_ptZoomFrom.HasValue Then m_ptZoomFrom = e.Location
            ' While a tool waits for the mouse, the click is the tool's and leaves the selection,
            ' also when the program's MouseDown ends the tool (the text tool places its text, shown).
            If e.Button <> MouseButtons.Left OrElse lTool <> 0 Then Invalidate() : Return
            Dim lHandle As Long = FindEntity((e.X - m_dOx) / m_dK, (m_dOy - e.Y) / m_dK)
            If (ModifierKeys And Keys.Shift) = 0 Then DeSelectAll()
            If lHandle <> 0 Then SetSelected(lHandle)
            ' Pressing on an entity picks it up: dragging moves the selection.
            If lHandle <> 0 Then m_dDrag = {(e.X - m_dOx) / m_dK, (m_dOy - e.Y) / m_dK}
            Invalidate()
            RaiseEvent SelectObjectEvent()
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If m_dDrag Is Nothing OrElse e.Button <> MouseButtons.Left Then Return
            Dim dTo() As Double = {(e.X - m_dOx) / m_dK, (m_dOy - e.Y) / m_dK}
            MoveSelected(m_dDrag(0), m_dDrag(1), dTo(0), dTo(1))
            m_dDrag = dTo
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            m_dDrag = Nothing
            ' The zoom window is dragged out, or clicked corner to corner: it then shows the
            ' rectangle and the tool ends.
            If m_lToolId = 109 AndAlso m_ptZoomFrom.HasValue Then
                Dim p As Point = m_ptZoomFrom.Value
                If Math.Abs(e.X - p.X) > 2 AndAlso Math.Abs(e.Y - p.Y) > 2 Then
                    StartTool(0)
                    SetWindow({(Math.Min(p.X, e.X) - m_dOx) / m_dK, (m_dOy - Math.Max(p.Y, e.Y)) / m_dK,
                               (Math.Max(p.X, e.X) - m_dOx) / m_dK, (m_dOy - Math.Min(p.Y, e.Y)) / m_dK})
                End If
            End If
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            MyBase.OnMouseEnter(e)
            If m_bAutoFocus Then Focus()
        End Sub

#End Region

#Region "Editing"

        Private Function AddClone(e As CADEntity) As CADEntity
            Dim c As CADEntity = e.Clone(m_lNextHandle)
            m_lNextHandle += 1
            m_colEntities.Add(c)
            Return c
        End Function

        ''' <summary>Maps the entity's points; text and symbols also take the map's turn and scale.</summary>
        Private Shared Sub TransformEntity(e As CADEntity, m As Affine)
            For i As Integer = 0 To e.X.Length - 1
                Dim p As PointD = m.Apply(e.X(i), e.Y(i))
                e.X(i) = p.X : e.Y(i) = p.Y
            Next
            If e.Kind <> CADObjectKind.CADTextKind AndAlso e.Kind <> CADObjectKind.CADSymbolKind Then Return
            Dim c As Double = Math.Cos(e.Angle), s As Double = Math.Sin(e.Angle)
            Dim vx As Double = m.M11 * c + m.M12 * s, vy As Double = m.M21 * c + m.M22 * s
            Dim nx As Double = -m.M11 * s + m.M12 * c, ny As Double = -m.M21 * s + m.M22 * c
            e.Angle = Math.Atan2(vy, vx)
            If e.Kind = CADObjectKind.CADTextKind Then
                e.TextHeight *= Math.Sqrt(nx * nx + ny * ny)
            Else
                e.ScaleX *= Math.Sqrt(vx * vx + vy * vy)
                e.ScaleY *= Math.Sqrt(nx * nx + ny * ny) * Math.Sign(m.M11 * m.M22 - m.M12 * m.M21)
            End If
        End Sub

        Private Function TransformSelected(m As Affine, bCopy As Boolean) As Boolean
            Dim colSel As List(Of CADEntity) = SelectedList()
            For Each e As CADEntity In colSel
                TransformEntity(If(bCopy, AddClone(e), e), m)
            Next
            Invalidate()
            Return colSel.Count > 0
        End Function

        Public Function MoveSelected(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Boolean
            Return TransformSelected(Affine.Translate(x2 - x1, y2 - y1), False)
        End Function

        ''' <summary>Adds iCopies copies of the selection, each a further (x2 - x1, y2 - y1) along.</summary>
        Public Function CopySelected(x1 As Double, y1 As Double, x2 As Double, y2 As Double, iCopies As Integer) As Boolean
            Dim colSel As List(Of CADEntity) = SelectedList()
            For k As Integer = 1 To iCopies
                For Each e As CADEntity In colSel
                    TransformEntity(AddClone(e), Affine.Translate(k * (x2 - x1), k * (y2 - y1)))
                Next
            Next
            Invalidate()
            Return colSel.Count > 0
        End Function

        ''' <summary>Turns the selection by dAngle radians about (cx, cy).</summary>
        Public Function RotateSelected(cx As Double, cy As Double, dAngle As Double) As Boolean
            Return TransformSelected(Affine.Rotate(cx, cy, dAngle), False)
        End Function

        ''' <summary>Scales the selection about (cx, cy) by the factors dScaleX and dScaleY.</summary>
        Public Function ScaleSelected(cx As Double, cy As Double, dScaleX As Double, dScaleY As Double) As Boolean
            Return TransformSelected(Affine.ScaleAt(cx, cy, dScaleX, dScaleY), False)
        End Function

        ''' <summary>Mirrors the selection in the line through the two points, or mirrored copies of it.</summary>
        Public Function MirrorSelected(x1 As Double, y1 As Double, x2 As Double, y2 As Double, bCopy As Boolean) As Boolean
            Return TransformSelected(Affine.Mirror(x1, y1, x2, y2), bCopy)
        End Function

        ''' <summary>Moves the selection so that point 1 lands on point 3 and the direction 1-2 runs along 3-4.</summary>
        Public Function AlignSelected(x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double, x4 As Double, y4 As Double) As Boolean
            Dim dTurn As Double = Math.Atan2(y4 - y3, x4 - x3) - Math.Atan2(y2 - y1, x2 - x1)
            Return TransformSelected(Affine.Translate(x3, y3).Times(Affine.Rotate(0, 0, dTurn)).Times(Affine.Translate(-x1, -y1)), False)
        End Function

        ''' <summary>Adds a copy of the entity scaled, then turned (radians) about the origin, then moved.</summary>
        Public Function DuplicateEntityWithTransform(lHandle As Long, tx As Double, ty As Double, dScaleX As Double, dScaleY As Double, dAngle As Double) As Boolean
            Dim e As CADEntity = Ent(lHandle)
            If e Is Nothing Then Return False
            TransformEntity(AddClone(e), Affine.Translate(tx, ty).Times(Affine.Rotate(0, 0, dAngle)).Times(Affine.ScaleAt(0, 0, dScaleX, dScaleY)))
            Invalidate()
            Return True
        End Function

        ''' <summary>Removes the part of a line or arc between the two points (splits it at one point when they meet).</summary>
        Public Function BreakEntity(lHandle As Long, x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Boolean
            Dim e As CADEntity = Ent(lHandle)
            If e Is Nothing Then Return False
            Dim t1, t2 As Double
            If e.Kind = CADObjectKind.CADLineKind Then
                Dim dx As Double = e.X(1) - e.X(0), dy As Double = e.Y(1) - e.Y(0), d2 As Double = dx * dx + dy * dy
                If d2 = 0 Then Return False
                t1 = ((x1 - e.X(0)) * dx + (y1 - e.Y(0)) * dy) / d2 : t2 = ((x2 - e.X(0)) * dx + (y2 - e.Y(0)) * dy) / d2
            ElseIf e.Kind = CADObjectKind.CADArcKind Then
                Dim cx, cy, r, a0, sp As Double
                If Not ArcFrom3(e.X(0), e.Y(0), e.X(1), e.Y(1), e.X(2), e.Y(2), cx, cy, r, a0, sp) Then Return False
                t1 = Norm(Math.Sign(sp) * (Math.Atan2(y1 - cy, x1 - cx) - a0)) / Math.Abs(sp)
                t2 = Norm(Math.Sign(sp) * (Math.Atan2(y2 - cy, x2 - cx) - a0)) / Math.Abs(sp)
            Else
                Return False
            End If
            t1 = Math.Max(0, Math.Min(1, t1)) : t2 = Math.Max(0, Math.Min(1, t2))
            Dim tLow As Double = Math.Min(t1, t2)
            t2 = Math.Max(t1, t2) : t1 = tLow
            Dim oSecond As CADEntity = AddClone(e)
            SetSpan(e, 0, t1) : SetSpan(oSecond, t2, 1)
            Invalidate()
            Return True
        End Function

        ''' <summary>Cuts a line or arc down to the part between fractions t1 and t2 of it.</summary>
        Private Shared Sub SetSpan(e As CADEntity, t1 As Double, t2 As Double)
            Dim p() As PointD = {SpanPoint(e, t1), SpanPoint(e, (t1 + t2) / 2), SpanPoint(e, t2)}
            For i As Integer = 0 To e.X.Length - 1
                Dim k As Integer = If(e.X.Length = 2, i * 2, i)
                e.X(i) = p(k).X : e.Y(i) = p(k).Y
            Next
        End Sub

        Private Shared Function SpanPoint(e As CADEntity, t As Double) As PointD
            If e.Kind = CADObjectKind.CADLineKind Then Return New PointD(e.X(0) + t * (e.X(1) - e.X(0)), e.Y(0) + t * (e.Y(1) - e.Y(0)))
            Dim cx, cy, r, a0, sp As Double
            ArcFrom3(e.X(0), e.Y(0), e.X(1), e.Y(1), e.X(2), e.Y(2), cx, cy, r, a0, sp)
            Return New PointD(cx + r * Math.Cos(a0 + t * sp), cy + r * Math.Sin(a0 + t * sp))
        End Function

        Public Function EraseSelected() As Boolean
            Dim colSel As List(Of CADEntity) = SelectedList()
            For Each e As CADEntity In colSel
                e.Erased = True : e.Selected = False
            Next
            Invalidate()
            Return colSel.Count > 0
        End Function

        Public Sub EraseTool()
            EraseSelected()
        End Sub

        Public Sub SetSeamAllowanceColor(colColor As Color)
            m_colSeam = colColor
        End Sub

        Public Sub SetSeamAllowanceLayer(lLayer As Long)
            m_lSeamLayer = lLayer
        End Sub

        Public Function CreateSeamAllowanceFromSelected(dWidth As Double, bMitre As Boolean) As Boolean
            Return OffsetSelected(dWidth, bMitre) > 0
        End Function

        ''' <summary>Adds the seam allowance and returns the area it encloses.</summary>
        Public Function CreateSeamAllowanceWithAreaFromSelected(dWidth As Double, bMitre As Boolean) As Double
            Return OffsetSelected(dWidth, bMitre)
        End Function

        ''' <summary>
        ''' Offsets each selected line, arc and circle by dWidth away from the middle of the
        ''' selection, on the seam allowance layer and colour. Where two selected entities meet,
        ''' the offsets are joined: mitred lines are extended to their crossing, other corners get
        ''' a straight join. Returns the area swept from the middle to the new outline (0 if none).
        ''' </summary>
        Private Function OffsetSelected(dWidth As Double, bMitre As Boolean) As Double
            Dim colSel As List(Of CADEntity) = SelectedList().Where(Function(e) e.Kind = CADObjectKind.CADLineKind OrElse e.Kind = CADObjectKind.CADArcKind OrElse e.Kind = CADObjectKind.CADCircleKind).ToList()
            If colSel.Count = 0 OrElse dWidth = 0 Then Return 0
            Dim b() As Double = BoxOf(colSel)
            Dim mx As Double = (b(0) + b(2)) / 2, my As Double = (b(1) + b(3)) / 2
            Dim lSaveLayer As Long = m_lLayer, colSave As Color = m_colColor
            m_lLayer = m_lSeamLayer : m_colColor = m_colSeam
            Dim colOff As New List(Of CADEntity), colSrc As New List(Of CADEntity)
            For Each e As CADEntity In colSel
                If e.Kind = CADObjectKind.CADLineKind Then
                    Dim dx As Double = e.X(1) - e.X(0), dy As Double = e.Y(1) - e.Y(0), dLen As Double = Math.Sqrt(dx * dx + dy * dy)
                    If dLen = 0 Then Continue For
                    Dim nx As Double = -dy / dLen * dWidth, ny As Double = dx / dLen * dWidth
                    If ((e.X(0) + e.X(1)) / 2 - mx) * nx + ((e.Y(0) + e.Y(1)) / 2 - my) * ny < 0 Then nx = -nx : ny = -ny
                    colOff.Add(NewEntity(e.Kind, e.X(0) + nx, e.Y(0) + ny, e.X(1) + nx, e.Y(1) + ny))
                ElseIf e.Kind = CADObjectKind.CADCircleKind Then
                    Dim r As Double = Math.Sqrt((e.X(1) - e.X(0)) ^ 2 + (e.Y(1) - e.Y(0)) ^ 2)
                    If r = 0 Then Continue For
                    Dim f As Double = (r + Math.Abs(dWidth)) / r
                    colOff.Add(NewEntity(e.Kind, e.X(0), e.Y(0), e.X(0) + (e.X(1) - e.X(0)) * f, e.Y(0) + (e.Y(1) - e.Y(0)) * f))
                Else
                    Dim cx, cy, r, a0, sp As Double
                    If Not ArcFrom3(e.X(0), e.Y(0), e.X(1), e.Y(1), e.X(2), e.Y(2), cx, cy, r, a0, sp) Then Continue For
                    ' outwards when the arc's middle point lies farther out from the centre than the selection's middle
                    Dim bOut As Boolean = (e.X(1) - mx) * (e.X(1) - cx) + (e.Y(1) - my) * (e.Y(1) - cy) > 0
                    Dim f As Double = (r + If(bOut, dWidth, -dWidth)) / r
                    If f <= 0 Then Continue For
                    colOff.Add(NewEntity(e.Kind, cx + (e.X(0) - cx) * f, cy + (e.Y(0) - cy) * f, cx + (e.X(1) - cx) * f,
                                         cy + (e.Y(1) - cy) * f, cx + (e.X(2) - cx) * f, cy + (e.Y(2) - cy) * f))
                End If
                colSrc.Add(e)
            Next
            ' join the offsets where their entities meet
            Dim nOff As Integer = colOff.Count
            For i As Integer = 0 To nOff - 1
                For j As Integer = i + 1 To nOff - 1
                    Dim ei As CADEntity = colSrc(i), ej As CADEntity = colSrc(j)
                    For Each pi As Integer In {0, ei.X.Length - 1}
                        For Each pj As Integer In {0, ej.X.Length - 1}
                            If ei.Kind = CADObjectKind.CADCircleKind OrElse ej.Kind = CADObjectKind.CADCircleKind Then Continue For
                            If Math.Abs(ei.X(pi) - ej.X(pj)) > 0.000001 OrElse Math.Abs(ei.Y(pi) - ej.Y(pj)) > 0.000001 Then Continue For
                            Dim oi As CADEntity = colOff(i), oj As CADEntity = colOff(j)
                            If Math.Abs(oi.X(pi) - oj.X(pj)) < 0.000000001 AndAlso Math.Abs(oi.Y(pi) - oj.Y(pj)) < 0.000000001 Then Continue For
                            Dim ix, iy As Double
                            If bMitre AndAlso oi.Kind = CADObjectKind.CADLineKind AndAlso oj.Kind = CADObjectKind.CADLineKind AndAlso
                               LineLine(oi.X(0), oi.Y(0), oi.X(1), oi.Y(1), oj.X(0), oj.Y(0), oj.X(1), oj.Y(1), ix, iy) AndAlso
                               Math.Sqrt((ix - ei.X(pi)) ^ 2 + (iy - ei.Y(pi)) ^ 2) < 4 * Math.Abs(dWidth) Then
                                oi.X(pi) = ix : oi.Y(pi) = iy : oj.X(pj) = ix : oj.Y(pj) = iy
                            Else
                                colOff.Add(NewEntity(CADObjectKind.CADLineKind, oi.X(pi), oi.Y(pi), oj.X(pj), oj.Y(pj)))
                            End If
                        Next
                    Next
                Next
            Next
            m_lLayer = lSaveLayer : m_colColor = colSave
            Dim dArea As Double
            For Each o As CADEntity In colOff
                Dim p As List(Of PointD) = Poly(o, Affine.Identity())
                For k As Integer = 0 To p.Count - 2
                    dArea += Math.Abs((p(k).X - mx) * (p(k + 1).Y - my) - (p(k + 1).X - mx) * (p(k).Y - my)) / 2
                Next
            Next
            Invalidate()
            Return dArea
        End Function

#End Region

#Region "Symbols"

        Private Shared Function SymMatrix(e As CADEntity) As Affine
            Return Affine.Translate(e.X(0), e.Y(0)).Times(Affine.Rotate(0, 0, e.Angle)).Times(Affine.ScaleAt(0, 0, e.ScaleX, e.ScaleY))
        End Function

        ''' <summary>Calls fn for each plain entity of e, going into symbol definitions, with its map to the drawing.</summary>
        Private Sub Visit(e As CADEntity, m As Affine, fn As Action(Of CADEntity, Affine), Optional iDepth As Integer = 0)
            If e.Kind <> CADObjectKind.CADSymbolKind Then fn(e, m) : Return
            Dim d As CADSymbolDef = Nothing
            If iDepth > 16 OrElse Not m_dicDefs.TryGetValue(e.SymName, d) Then Return
            Dim ms As Affine = m.Times(SymMatrix(e))
            For Each c As CADEntity In d.Items
                If Not c.Erased Then Visit(c, ms, fn, iDepth + 1)
            Next
        End Sub

        ''' <summary>Makes a symbol of the selection, with its reference point at the middle of the selection's extents.</summary>
        Public Function SymbolCreateAutoRefPoint(sName As String) As Boolean
            Dim colSel As List(Of CADEntity) = SelectedList()
            If colSel.Count = 0 OrElse m_dicDefs.ContainsKey(sName) Then Return False
            Dim b() As Double = BoxOf(colSel)
            Dim rx As Double = (b(0) + b(2)) / 2, ry As Double = (b(1) + b(3)) / 2
            Dim d As New CADSymbolDef With {.Name = sName}
            For Each e As CADEntity In colSel
                m_colEntities.Remove(e)
                e.Selected = False
                TransformEntity(e, Affine.Translate(-rx, -ry))
                d.Items.Add(e)
            Next
            m_dicDefs(sName) = d
            Dim colSave As List(Of CADEntity) = m_colSection
            m_colSection = m_colEntities
            SymbolPlace(sName, rx, ry)
            m_colSection = colSave
            Invalidate()
            Return True
        End Function

        ''' <summary>Replaces each selected symbol reference by copies of its definition's entities.</summary>
        Public Sub ExplodeTool()
            For Each r As CADEntity In SelectedList()
                Dim d As CADSymbolDef = Nothing
                If r.Kind <> CADObjectKind.CADSymbolKind OrElse Not m_dicDefs.TryGetValue(r.SymName, d) Then Continue For
                If d.DoNotExplode AndAlso Not m_bForceExplode Then Continue For
                For Each c As CADEntity In d.Items
                    If Not c.Erased Then TransformEntity(AddClone(c), SymMatrix(r))
                Next
                r.Erased = True : r.Selected = False
            Next
            Invalidate()
        End Sub

        Public Sub SetForceExplode(bForce As Boolean)
            m_bForceExplode = bForce
        End Sub

        Public Sub SetDoNotExplodeDef(sName As String, bDoNotExplode As Boolean)
            If m_dicDefs.ContainsKey(sName) Then m_dicDefs(sName).DoNotExplode = bDoNotExplode
        End Sub

        Public Function GetSymbolDefinitionCount() As Long
            Return m_dicDefs.Count
        End Function

        Public Function GetNewUniqueSymbolName() As String
            Dim i As Integer = 1
            Do While m_dicDefs.ContainsKey("SYMBOL" & i)
                i += 1
            Loop
            Return "SYMBOL" & i
        End Function

        ''' <summary>Drops the definitions that no reference in the drawing uses, directly or through other symbols.</summary>
        Public Sub UnloadUnusedSymbolDefinitions()
            Dim colUsed As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim colTodo As New Queue(Of CADEntity)(m_colEntities)
            Do While colTodo.Count > 0
                Dim e As CADEntity = colTodo.Dequeue()
                If e.Erased OrElse e.Kind <> CADObjectKind.CADSymbolKind OrElse Not colUsed.Add(e.SymName) Then Continue Do
                If m_dicDefs.ContainsKey(e.SymName) Then m_dicDefs(e.SymName).Items.ForEach(Sub(c) colTodo.Enqueue(c))
            Loop
            For Each sName As String In m_dicDefs.Keys.ToList()
                If Not colUsed.Contains(sName) AndAlso m_dicDefs(sName).Items IsNot m_colSection Then m_dicDefs.Remove(sName)
            Next
        End Sub

        ''' <summary>Sets the symbol references side by side from left to right, iGap drawing units apart.</summary>
        Public Sub NonOverlapSymbols(iGap As Integer)
            Dim dNextX As Double = Double.NaN
            For Each e As CADEntity In m_colEntities
                If e.Erased OrElse e.Kind <> CADObjectKind.CADSymbolKind Then Continue For
                Dim b() As Double = EntityBox(e)
                If b(2) = b(0) Then Continue For
                If Double.IsNaN(dNextX) Then dNextX = b(0)
                TransformEntity(e, Affine.Translate(dNextX - b(0), 0))
                dNextX += b(2) - b(0) + iGap
            Next
            Invalidate()
        End Sub

        ''' <summary>Makes First, Next, Last and the new entities work on the symbol's definition.</summary>
        Public Function SetDefSection(sName As String) As Boolean
            If Not m_dicDefs.ContainsKey(sName) Then Return False
            m_colSection = m_dicDefs(sName).Items
            Return True
        End Function

        Public Function SetEntitySection() As Boolean
            m_colSection = m_colEntities
            Return True
        End Function

#End Region

#Region "Geometry"

        Private Shared Function Norm(a As Double) As Double
            a = a Mod (2 * Math.PI)
            Return If(a < 0, a + 2 * Math.PI, a)
        End Function

        ''' <summary>Centre and radius of the circle through three points; False when they are in line.</summary>
        Private Shared Function Circle3(x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double, ByRef cx As Double, ByRef cy As Double, ByRef r As Double) As Boolean
            Dim d As Double = 2 * (x1 * (y2 - y3) + x2 * (y3 - y1) + x3 * (y1 - y2))
            If Math.Abs(d) < 0.000000000001 Then Return False
            Dim s1 As Double = x1 * x1 + y1 * y1, s2 As Double = x2 * x2 + y2 * y2, s3 As Double = x3 * x3 + y3 * y3
            cx = (s1 * (y2 - y3) + s2 * (y3 - y1) + s3 * (y1 - y2)) / d
            cy = (s1 * (x3 - x2) + s2 * (x1 - x3) + s3 * (x2 - x1)) / d
            r = Math.Sqrt((x1 - cx) ^ 2 + (y1 - cy) ^ 2)
            Return True
        End Function

        ''' <summary>Arc through three points: centre, radius, start angle and signed span (radians, + counter-clockwise).</summary>
        Private Shared Function ArcFrom3(x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double, ByRef cx As Double, ByRef cy As Double, ByRef r As Double, ByRef a0 As Double, ByRef span As Double) As Boolean
            If Not Circle3(x1, y1, x2, y2, x3, y3, cx, cy, r) OrElse Double.IsNaN(r) Then Return False
            a0 = Math.Atan2(y1 - cy, x1 - cx)
            Dim a2 As Double = Math.Atan2(y3 - cy, x3 - cx)
            If (x2 - x1) * (y3 - y2) - (y2 - y1) * (x3 - x2) > 0 Then span = Norm(a2 - a0) Else span = -Norm(a0 - a2)
            Return True
        End Function

        Private Shared Function LineLine(x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double, x4 As Double, y4 As Double, ByRef ix As Double, ByRef iy As Double) As Boolean
            Dim d As Double = (x2 - x1) * (y4 - y3) - (y2 - y1) * (x4 - x3)
            If Math.Abs(d) < 0.000000000001 Then Return False
            Dim t As Double = ((x3 - x1) * (y4 - y3) - (y3 - y1) * (x4 - x3)) / d
            ix = x1 + t * (x2 - x1) : iy = y1 + t * (y2 - y1)
            Return True
        End Function

        Private Shared Function SegDist(x As Double, y As Double, a As PointD, b As PointD) As Double
            Dim dx As Double = b.X - a.X, dy As Double = b.Y - a.Y, d2 As Double = dx * dx + dy * dy
            Dim t As Double = If(d2 = 0, 0, Math.Max(0, Math.Min(1, ((x - a.X) * dx + (y - a.Y) * dy) / d2)))
            Return Math.Sqrt((x - a.X - t * dx) ^ 2 + (y - a.Y - t * dy) ^ 2)
        End Function

        ''' <summary>
        ''' The point dDistance from (sx, sy) in the direction from (x1, y1) to (x2, y2). Returns 1,
        ''' or 0 when the two points are the same.
        ''' </summary>
        Public Shared Function LocatePointAlongALine(x1 As Double, y1 As Double, x2 As Double, y2 As Double, sx As Double, sy As Double, dDistance As Double, ByRef rx As Double, ByRef ry As Double) As Integer
            Dim dLen As Double = Math.Sqrt((x2 - x1) ^ 2 + (y2 - y1) ^ 2)
            If dLen = 0 Then Return 0
            rx = sx + (x2 - x1) / dLen * dDistance : ry = sy + (y2 - y1) / dLen * dDistance
            Return 1
        End Function

        ''' <summary>
        ''' The point dDistance along the arc through the three points, measured from (sx, sy) on it
        ''' in the arc's direction (start, through the second point, to the end). Three points in
        ''' line are taken as the line from the first to the third.
        ''' </summary>
        Public Shared Function LocatePointAlongAnArc(x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double, sx As Double, sy As Double, dDistance As Double, ByRef rx As Double, ByRef ry As Double) As Boolean
            Dim cx, cy, r, a0, sp As Double
            If Not ArcFrom3(x1, y1, x2, y2, x3, y3, cx, cy, r, a0, sp) Then Return LocatePointAlongALine(x1, y1, x3, y3, sx, sy, dDistance, rx, ry) = 1
            Dim a As Double = Math.Atan2(sy - cy, sx - cx) + Math.Sign(sp) * dDistance / r
            rx = cx + r * Math.Cos(a) : ry = cy + r * Math.Sin(a)
            Return True
        End Function

        ''' <summary>
        ''' Where the line through the first two points crosses the circle of the arc through the
        ''' other three. The crossings on the arc come first; the result is how many lie on the arc.
        ''' </summary>
        Public Shared Function ComputeLineArcIntersection(lx1 As Double, ly1 As Double, lx2 As Double, ly2 As Double, ax1 As Double, ay1 As Double, ax2 As Double, ay2 As Double, ax3 As Double, ay3 As Double,
                                                          ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double) As Integer
            Dim cx, cy, r, a0, sp As Double
            If Not ArcFrom3(ax1, ay1, ax2, ay2, ax3, ay3, cx, cy, r, a0, sp) Then Return 0
            Dim dx As Double = lx2 - lx1, dy As Double = ly2 - ly1, a As Double = dx * dx + dy * dy
            If a = 0 Then Return 0
            Dim fx As Double = lx1 - cx, fy As Double = ly1 - cy
            Dim b As Double = 2 * (fx * dx + fy * dy), c As Double = fx * fx + fy * fy - r * r
            Dim disc As Double = b * b - 4 * a * c
            If disc < -0.000000001 * Math.Max(1, b * b) Then Return 0
            disc = Math.Sqrt(Math.Max(0, disc))
            Dim p1 As New PointD(lx1 + (-b - disc) / (2 * a) * dx, ly1 + (-b - disc) / (2 * a) * dy)
            Dim p2 As New PointD(lx1 + (-b + disc) / (2 * a) * dx, ly1 + (-b + disc) / (2 * a) * dy)
            Dim off1 As Double = OffArc(p1, cx, cy, a0, sp), off2 As Double = OffArc(p2, cx, cy, a0, sp)
            If off2 < off1 Then
                Dim p As PointD = p1 : p1 = p2 : p2 = p
                Dim o As Double = off1 : off1 = off2 : off2 = o
            End If
            ix1 = p1.X : iy1 = p1.Y : ix2 = p2.X : iy2 = p2.Y
            Return If(off1 = 0, 1, 0) + If(off2 = 0 AndAlso disc > 0, 1, 0)
        End Function

        ''' <summary>How far (radians) a point on the circle lies outside the arc's span; 0 on the arc.</summary>
        Private Shared Function OffArc(p As PointD, cx As Double, cy As Double, a0 As Double, sp As Double) As Double
            Dim d As Double = Norm(Math.Sign(sp) * (Math.Atan2(p.Y - cy, p.X - cx) - a0))
            If d <= Math.Abs(sp) + 0.000000001 OrElse d >= 2 * Math.PI - 0.000000001 Then Return 0
            Return Math.Min(d - Math.Abs(sp), 2 * Math.PI - d)
        End Function

        ''' <summary>
        ''' The point dDistance along the entity from (sx, sy), going towards the end that lies
        ''' farther from (sx, sy).
        ''' </summary>
        Public Function LocatePointAlongAnEntity(lHandle As Long, sx As Double, sy As Double, dDistance As Double, ByRef rx As Double, ByRef ry As Double) As Boolean
            Dim e As CADEntity = Ent(lHandle)
            If e Is Nothing Then Return False
            Dim n As Integer = e.X.Length - 1
            Dim bReverse As Boolean = (sx - e.X(n)) ^ 2 + (sy - e.Y(n)) ^ 2 < (sx - e.X(0)) ^ 2 + (sy - e.Y(0)) ^ 2
            Select Case e.Kind
                Case CADObjectKind.CADLineKind
                    If bReverse Then Return LocatePointAlongALine(e.X(1), e.Y(1), e.X(0), e.Y(0), sx, sy, dDistance, rx, ry) = 1
                    Return LocatePointAlongALine(e.X(0), e.Y(0), e.X(1), e.Y(1), sx, sy, dDistance, rx, ry) = 1
                Case CADObjectKind.CADArcKind
                    If bReverse Then Return LocatePointAlongAnArc(e.X(2), e.Y(2), e.X(1), e.Y(1), e.X(0), e.Y(0), sx, sy, dDistance, rx, ry)
                    Return LocatePointAlongAnArc(e.X(0), e.Y(0), e.X(1), e.Y(1), e.X(2), e.Y(2), sx, sy, dDistance, rx, ry)
            End Select
            Dim p As List(Of PointD) = Poly(e, Affine.Identity())
            If p.Count < 2 Then Return False
            If bReverse Then p.Reverse()
            Dim iStart As Integer, dBest As Double = Double.MaxValue
            For i As Integer = 0 To p.Count - 1
                Dim d As Double = (p(i).X - sx) ^ 2 + (p(i).Y - sy) ^ 2
                If d < dBest Then dBest = d : iStart = i
            Next
            Dim dLeft As Double = dDistance
            For i As Integer = iStart To p.Count - 2
                Dim dSeg As Double = Math.Sqrt((p(i + 1).X - p(i).X) ^ 2 + (p(i + 1).Y - p(i).Y) ^ 2)
                If dLeft <= dSeg OrElse i = p.Count - 2 Then
                    If dSeg = 0 Then rx = p(i).X : ry = p(i).Y : Return True
                    Return LocatePointAlongALine(p(i).X, p(i).Y, p(i + 1).X, p(i + 1).Y, p(i).X, p(i).Y, dLeft, rx, ry) = 1
                End If
                dLeft -= dSeg
            Next
            rx = p(iStart).X : ry = p(iStart).Y
            Return True
        End Function

        ''' <summary>Centre, radius, start angle and signed span (radians) of an arc or circle.</summary>
        Public Function GetArcData(lHandle As Long, ByRef cx As Double, ByRef cy As Double, ByRef dRadius As Double, ByRef dStartAngle As Double, ByRef dSpanAngle As Double) As Boolean
            Dim e As CADEntity = Ent(lHandle)
            If e Is Nothing Then Return False
            If e.Kind = CADObjectKind.CADCircleKind Then
                cx = e.X(0) : cy = e.Y(0) : dRadius = Math.Sqrt((e.X(1) - cx) ^ 2 + (e.Y(1) - cy) ^ 2)
                dStartAngle = 0 : dSpanAngle = 2 * Math.PI
                Return True
            End If
            Return e.Kind = CADObjectKind.CADArcKind AndAlso ArcFrom3(e.X(0), e.Y(0), e.X(1), e.Y(1), e.X(2), e.Y(2), cx, cy, dRadius, dStartAngle, dSpanAngle)
        End Function

        ''' <summary>The centre of an arc or circle; for other entities the middle of their extents.</summary>
        Public Function ComputeCenter(lHandle As Long, ByRef cx As Double, ByRef cy As Double) As Boolean
            Dim e As CADEntity = Ent(lHandle)
            If e Is Nothing Then Return False
            Dim r As Double
            If e.Kind = CADObjectKind.CADCircleKind Then cx = e.X(0) : cy = e.Y(0) : Return True
            If e.Kind = CADObjectKind.CADArcKind AndAlso Circle3(e.X(0), e.Y(0), e.X(1), e.Y(1), e.X(2), e.Y(2), cx, cy, r) Then Return True
            Dim b() As Double = EntityBox(e)
            cx = (b(0) + b(2)) / 2 : cy = (b(1) + b(3)) / 2
            Return True
        End Function

        ''' <summary>Length of a line, arc, circle or parabola; False for other kinds.</summary>
        Public Function EntityLength(lHandle As Long, ByRef dLength As Double) As Boolean
            Dim e As CADEntity = Ent(lHandle)
            dLength = 0
            If e Is Nothing Then Return False
            Dim cx, cy, r, a0, sp As Double
            Select Case e.Kind
                Case CADObjectKind.CADLineKind
                    dLength = Math.Sqrt((e.X(1) - e.X(0)) ^ 2 + (e.Y(1) - e.Y(0)) ^ 2)
                Case CADObjectKind.CADCircleKind
                    dLength = 2 * Math.PI * Math.Sqrt((e.X(1) - e.X(0)) ^ 2 + (e.Y(1) - e.Y(0)) ^ 2)
                Case CADObjectKind.CADArcKind
                    If ArcFrom3(e.X(0), e.Y(0), e.X(1), e.Y(1), e.X(2), e.Y(2), cx, cy, r, a0, sp) Then dLength = r * Math.Abs(sp) Else dLength = Math.Sqrt((e.X(2) - e.X(0)) ^ 2 + (e.Y(2) - e.Y(0)) ^ 2)
                Case CADObjectKind.CADParabolaKind
                    Dim p As List(Of PointD) = Poly(e, Affine.Identity())
                    For i As Integer = 0 To p.Count - 2
                        dLength += Math.Sqrt((p(i + 1).X - p(i).X) ^ 2 + (p(i + 1).Y - p(i).Y) ^ 2)
                    Next
                Case Else
                    Return False
            End Select
            Return True
        End Function

        Public Function GetEntityExtents(lHandle As Long, ByRef dMinX As Double, ByRef dMinY As Double, ByRef dMaxX As Double, ByRef dMaxY As Double) As Boolean
            Dim e As CADEntity = Ent(lHandle)
            If e Is Nothing Then Return False
            Dim b() As Double = EntityBox(e)
            dMinX = b(0) : dMinY = b(1) : dMaxX = b(2) : dMaxY = b(3)
            Return True
        End Function

        ''' <summary>The outline of a plain entity in drawing units (text: its box).</summary>
        Private Shared Function Poly(e As CADEntity, m As Affine) As List(Of PointD)
            Dim p As New List(Of PointD)
            Dim q() As PointD = Enumerable.Range(0, e.X.Length).Select(Function(i) m.Apply(e.X(i), e.Y(i))).ToArray()
            Select Case e.Kind
                Case CADObjectKind.CADArcKind
                    Dim cx, cy, r, a0, sp As Double
                    If Not ArcFrom3(q(0).X, q(0).Y, q(1).X, q(1).Y, q(2).X, q(2).Y, cx, cy, r, a0, sp) Then p.Add(q(0)) : p.Add(q(2)) : Return p
                    Dim n As Integer = Math.Max(2, CInt(Math.Ceiling(Math.Abs(sp) / (Math.PI / 90))))
                    For i As Integer = 0 To n
                        p.Add(New PointD(cx + r * Math.Cos(a0 + sp * i / n), cy + r * Math.Sin(a0 + sp * i / n)))
                    Next
                Case CADObjectKind.CADCircleKind
                    Dim r As Double = Math.Sqrt((q(1).X - q(0).X) ^ 2 + (q(1).Y - q(0).Y) ^ 2)
                    For i As Integer = 0 To 180
                        p.Add(New PointD(q(0).X + r * Math.Cos(Math.PI * i / 90), q(0).Y + r * Math.Sin(Math.PI * i / 90)))
                    Next
                Case CADObjectKind.CADParabolaKind
                    For i As Integer = 0 To 64
                        Dim t As Double = i / 64
                        p.Add(New PointD((1 - t) ^ 2 * q(0).X + 2 * t * (1 - t) * q(1).X + t * t * q(2).X, (1 - t) ^ 2 * q(0).Y + 2 * t * (1 - t) * q(1).Y + t * t * q(2).Y))
                    Next
                Case CADObjectKind.CADTextKind
                    Dim w As Double = 0.6 * e.TextHeight * Math.Max(1, e.Text.Length), h As Double = e.TextHeight
                    Dim c As Double = Math.Cos(e.Angle), s As Double = Math.Sin(e.Angle)
                    Dim u() As Integer = {0, 1, 1, 0, 0}, v() As Integer = {0, 0, 1, 1, 0}
                    For i As Integer = 0 To 4
                        p.Add(m.Apply(e.X(0) + c * w * u(i) - s * h * v(i), e.Y(0) + s * w * u(i) + c * h * v(i)))
                    Next
                Case Else
                    p.AddRange(q)
            End Select
            Return p
        End Function

        ''' <summary>Extents (min x, min y, max x, max y) of an entity; an empty symbol gives its reference point.</summary>
        Private Function EntityBox(e As CADEntity) As Double()
            Dim b() As Double = {Double.MaxValue, Double.MaxValue, Double.MinValue, Double.MinValue}
            Visit(e, Affine.Identity(), Sub(c, m)
                                            For Each p As PointD In Poly(c, m)
                                                b(0) = Math.Min(b(0), p.X) : b(1) = Math.Min(b(1), p.Y)
                                                b(2) = Math.Max(b(2), p.X) : b(3) = Math.Max(b(3), p.Y)
                                            Next
                                        End Sub)
            If b(0) > b(2) Then b = {e.X(0), e.Y(0), e.X(0), e.Y(0)}
            Return b
        End Function

        ''' <summary>Extents of a set of entities, or Nothing when it is empty.</summary>
        Private Function BoxOf(col As IEnumerable(Of CADEntity)) As Double()
            Dim b() As Double = Nothing
            For Each e As CADEntity In col
                If e.Erased Then Continue For
                Dim c() As Double = EntityBox(e)
                ' An entity placed at an undefined point (NaN) shows nowhere and sizes nothing.
                If c.Any(AddressOf Double.IsNaN) Then Continue For
                If b Is Nothing Then b = c Else b = {Math.Min(b(0), c(0)), Math.Min(b(1), c(1)), Math.Max(b(2), c(2)), Math.Max(b(3), c(3))}
            Next
            Return b
        End Function

#End Region

#Region "View"

        Private Sub SetWindow(b() As Double)
            If b Is Nothing Then Return
            m_dPrevWin = m_dWin
            m_dWin = b
            Invalidate()
        End Sub

        Public Sub ZoomAllTool()
            SetWindow(BoxOf(m_colEntities))
        End Sub

        ''' <summary>Zooms all once iDelay milliseconds have passed (the control may not have its size yet).</summary>
        Public Sub DelayZoomAllTool(iDelay As Integer)
            m_tmrZoom.Stop()
            m_tmrZoom.Interval = Math.Max(1, iDelay)
            m_tmrZoom.Start()
        End Sub

        Private Sub m_tmrZoom_Tick(sender As Object, e As EventArgs) Handles m_tmrZoom.Tick
            m_tmrZoom.Stop()
            ZoomAllTool()
        End Sub

        Public Sub ZoomSelectedTool()
            SetWindow(BoxOf(SelectedList()))
        End Sub

        Public Sub ZoomPreviousTool()
            If m_dPrevWin IsNot Nothing Then SetWindow(m_dPrevWin)
        End Sub

        Public Sub ZoomInTool()
            ZoomBy(0.5)
        End Sub

        Public Sub ZoomOutTool()
            ZoomBy(2)
        End Sub

        Private Sub ZoomBy(f As Double)
            If m_dWin Is Nothing Then Return
            Dim cx As Double = (m_dWin(0) + m_dWin(2)) / 2, cy As Double = (m_dWin(1) + m_dWin(3)) / 2
            Dim w As Double = (m_dWin(2) - m_dWin(0)) * f / 2, h As Double = (m_dWin(3) - m_dWin(1)) * f / 2
            SetWindow({cx - w, cy - h, cx + w, cy + h})
        End Sub

        ''' <summary>The window shown, in drawing units.</summary>
        Public Function GetCurrentZoom(ByRef dMinX As Double, ByRef dMinY As Double, ByRef dMaxX As Double, ByRef dMaxY As Double) As Boolean
            Dim b() As Double = If(m_dWin, BoxOf(m_colEntities))
            If b Is Nothing Then Return False
            dMinX = b(0) : dMinY = b(1) : dMaxX = b(2) : dMaxY = b(3)
            ' Fitted to the control, the window shows a margin around b; that whole view is returned.
            If ClientSize.Width > 0 AndAlso ClientSize.Height > 0 Then
                Dim k, ox, oy As Double
                Fit(ClientRectangle, b, k, ox, oy)
                dMinX = -ox / k : dMaxX = (ClientSize.Width - ox) / k
                dMinY = (oy - ClientSize.Height) / k : dMaxY = oy / k
            End If
            Return True
        End Function

        Public Sub RedrawTool()
            Invalidate()
        End Sub

        ''' <summary>The stand-in always keeps and paints its drawing (the CAD system's retained mode).</summary>
        Public Sub SetPreviewMode(bPreview As Boolean)
        End Sub

        Public Sub SetConstructionPoint(bShow As Boolean)
            m_bConstPoints = bShow : Invalidate()
        End Sub

        Public Function GetConstructionPoint() As Boolean
            Return m_bConstPoints
        End Function

        Public Sub SetHandlePoint(bShow As Boolean)
            m_bHandlePoints = bShow : Invalidate()
        End Sub

        ''' <summary>The stand-in has no scroll bars.</summary>
        Public Sub ShowScrollBars(bShow As Boolean)
        End Sub

        Public Sub SetAutoFocus(bAutoFocus As Boolean)
            m_bAutoFocus = bAutoFocus
        End Sub

        Private Sub Fit(rc As Rectangle, b() As Double, ByRef k As Double, ByRef ox As Double, ByRef oy As Double)
            k = Math.Min(rc.Width * 0.94 / Math.Max(b(2) - b(0), 0.000001), rc.Height * 0.94 / Math.Max(b(3) - b(1), 0.000001))
            If k <= 0 OrElse Double.IsInfinity(k) OrElse Double.IsNaN(k) Then k = 1
            ox = rc.X + rc.Width / 2 - (b(0) + b(2)) / 2 * k
            oy = rc.Y + rc.Height / 2 + (b(1) + b(3)) / 2 * k
        End Sub

        ''' <summary>Draws the drawing into rc, the window b fitted to it.</summary>
        Private Sub Render(g As Graphics, rc As Rectangle, b() As Double, bAllBlack As Boolean, iMinWidth As Integer)
            Dim k, ox, oy As Double
            Fit(rc, b, k, ox, oy)
            Dim S As Func(Of PointD, PointF) = Function(p) New PointF(CSng(Math.Max(-1000000.0, Math.Min(1000000.0, ox + p.X * k))), CSng(Math.Max(-1000000.0, Math.Min(1000000.0, oy - p.Y * k))))
            g.SmoothingMode = SmoothingMode.AntiAlias
            For Each top As CADEntity In m_colEntities
                If top.Erased Then Continue For
                Visit(top, Affine.Identity(),
                      Sub(e, m)
                          Dim col As Color = If(bAllBlack, Color.Black, e.Col)
                          Dim pts() As PointF = Poly(e, m).Select(S).ToArray()
                          Using pen As New Pen(col, Math.Max(1, Math.Max(e.LineWidth, iMinWidth)))
                              If e.LineType <> 0 Then pen.DashStyle = DASHES((Math.Abs(e.LineType) - 1) Mod 4)
                              If top.Selected Then pen.DashStyle = DashStyle.Dash : pen.Width += 1
                              If e.Kind = CADObjectKind.CADTextKind Then
                                  Dim hPx As Single = CSng(Math.Sqrt((pts(3).X - pts(0).X) ^ 2 + (pts(3).Y - pts(0).Y) ^ 2))
                                  If Not (hPx >= 2 AndAlso hPx <= 2000) OrElse e.Text = "" Then Return
                                  Dim st As GraphicsState = g.Save()
                                  g.TranslateTransform(pts(0).X, pts(0).Y)
                                  g.RotateTransform(CSng(Math.Atan2(pts(1).Y - pts(0).Y, pts(1).X - pts(0).X) * 180 / Math.PI))
                                  Using f As New Font(If(String.IsNullOrEmpty(e.FontName), Font.FontFamily.Name, e.FontName), hPx, GraphicsUnit.Pixel), br As New SolidBrush(col)
                                      g.DrawString(e.Text, f, br, 0, -hPx * 1.15F)
                                  End Using
                                  g.Restore(st)
                              ElseIf pts.Length = 1 Then
                                  g.DrawLine(pen, pts(0).X - 2, pts(0).Y, pts(0).X + 2, pts(0).Y)
                                  g.DrawLine(pen, pts(0).X, pts(0).Y - 2, pts(0).X, pts(0).Y + 2)
                              ElseIf pts.Length > 1 Then
                                  g.DrawLines(pen, pts)
                              End If
                          End Using
                      End Sub)
                If m_bConstPoints OrElse m_bHandlePoints Then
                    For i As Integer = 0 To top.X.Length - 1
                        Dim p As PointF = S(New PointD(top.X(i), top.Y(i)))
                        g.DrawRectangle(Pens.Gray, p.X - 2, p.Y - 2, 4, 4)
                    Next
                End If
            Next
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim b() As Double = If(m_dWin, If(BoxOf(m_colEntities), New Double() {0, 0, 1, 1}))
            Fit(ClientRectangle, b, m_dK, m_dOx, m_dOy)
            Render(e.Graphics, ClientRectangle, b, False, 0)
            If m_eBorder <> System.Windows.Forms.BorderStyle.None Then ControlPaint.DrawBorder(e.Graphics, ClientRectangle, Color.Gray, ButtonBorderStyle.Solid)
        End Sub

        ''' <summary>
        ''' Saves the whole drawing, fitted, as a picture (format from the file's extension, PNG by
        ''' default). A width or height of 0 takes the control's own.
        ''' </summary>
        Public Function SaveBitmap(sFile As String, lWidth As Long, lHeight As Long) As Boolean
            Dim w As Integer = CInt(If(lWidth > 0, lWidth, If(Width > 0, Width, 800)))
            Dim h As Integer = CInt(If(lHeight > 0, lHeight, If(Height > 0, Height, 600)))
            Try
                Using bmp As New Bitmap(w, h), g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(If(BackColor.A = 255, BackColor, Color.White))
                    Render(g, New Rectangle(0, 0, w, h), If(BoxOf(m_colEntities), New Double() {0, 0, 1, 1}), False, 0)
                    Dim fmt As Imaging.ImageFormat = Imaging.ImageFormat.Png
                    Select Case Path.GetExtension(sFile).ToLowerInvariant()
                        Case ".jpg", ".jpeg" : fmt = Imaging.ImageFormat.Jpeg
                        Case ".bmp" : fmt = Imaging.ImageFormat.Bmp
                        Case ".gif" : fmt = Imaging.ImageFormat.Gif
                    End Select
                    ' Through a managed stream, so that a path written with backslashes is mapped as
                    ' every other file the program opens (Bitmap.Save of a path is not).
                    Using fsPicture As New FileStream(sFile, FileMode.Create)
                        bmp.Save(fsPicture, fmt)
                    End Using
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

#End Region

#Region "Files and printing"

        ''' <summary>
        ''' Writes the symbol definitions and the entities as plain text: "DEF name flag" ... "END"
        ''' around each definition's entities, one "E" line (tab separated) per entity.
        ''' </summary>
        Public Function SaveLAS(sFile As String) As Boolean
            Try
                Using w As New StreamWriter(sFile)
                    For Each d As CADSymbolDef In m_dicDefs.Values
                        w.WriteLine("DEF" & vbTab & d.Name & vbTab & d.DoNotExplode.ToString())
                        d.Items.Where(Function(e) Not e.Erased).ToList().ForEach(Sub(e) w.WriteLine(EntityLine(e)))
                        w.WriteLine("END")
                    Next
                    m_colEntities.Where(Function(e) Not e.Erased).ToList().ForEach(Sub(e) w.WriteLine(EntityLine(e)))
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Replaces the drawing by the file's entities and adds its symbol definitions.</summary>
        Public Function LoadLAS(sFile As String) As Boolean
            If Not File.Exists(sFile) Then Return False
            ClearDrawing()
            Return ReadLAS(sFile, True)
        End Function

        ''' <summary>Adds the symbol definitions of a file written as SaveLAS writes.</summary>
        Public Function LoadDXFDefs(sFile As String) As Boolean
            Return ReadLAS(sFile, False)
        End Function

        Private Function ReadLAS(sFile As String, bEntities As Boolean) As Boolean
            Try
                If Not File.Exists(sFile) Then Return False
                Dim ci As CultureInfo = CultureInfo.InvariantCulture
                Dim d As CADSymbolDef = Nothing
                For Each sLine As String In File.ReadAllLines(sFile)
                    Dim s() As String = sLine.Split(ControlChars.Tab)
                    Select Case s(0)
                        Case "DEF"
                            d = New CADSymbolDef With {.Name = s(1), .DoNotExplode = Boolean.Parse(s(2))}
                            m_dicDefs(d.Name) = d
                        Case "END"
                            d = Nothing
                        Case "E"
                            Dim e As New CADEntity With {.Handle = m_lNextHandle, .Kind = CType(Long.Parse(s(1), ci), CADObjectKind), .Layer = Long.Parse(s(2), ci),
                                .Col = Color.FromArgb(Integer.Parse(s(3), ci)), .LineType = Integer.Parse(s(4), ci), .LineWidth = Integer.Parse(s(5), ci),
                                .TextHeight = Double.Parse(s(6), ci), .Angle = Double.Parse(s(7), ci), .FontName = s(8), .SymName = s(9),
                                .ScaleX = Double.Parse(s(10), ci), .ScaleY = Double.Parse(s(11), ci), .Text = If(s.Length > 14, s(14), "")}
                            m_lNextHandle += 1
                            For Each sKV As String In s(12).Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
                                e.XData(Integer.Parse(sKV.Split("="c)(0), ci)) = Long.Parse(sKV.Split("="c)(1), ci)
                            Next
                            Dim sPts() As String = s(13).Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
                            e.X = sPts.Select(Function(p) Double.Parse(p.Split(","c)(0), ci)).ToArray()
                            e.Y = sPts.Select(Function(p) Double.Parse(p.Split(","c)(1), ci)).ToArray()
                            If d IsNot Nothing Then d.Items.Add(e) Else If bEntities Then m_colEntities.Add(e)
                    End Select
                Next
                Invalidate()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Private Shared Function EntityLine(e As CADEntity) As String
            Dim ci As CultureInfo = CultureInfo.InvariantCulture
            Dim sPts As String = String.Join(";", Enumerable.Range(0, e.X.Length).Select(Function(i) e.X(i).ToString("R", ci) & "," & e.Y(i).ToString("R", ci)))
            Dim sXData As String = String.Join(";", e.XData.Select(Function(kv) kv.Key.ToString(ci) & "=" & kv.Value.ToString(ci)))
            Return String.Join(vbTab, "E", CLng(e.Kind).ToString(ci), e.Layer.ToString(ci), e.Col.ToArgb().ToString(ci), e.LineType.ToString(ci),
                               e.LineWidth.ToString(ci), e.TextHeight.ToString("R", ci), e.Angle.ToString("R", ci), e.FontName, e.SymName,
                               e.ScaleX.ToString("R", ci), e.ScaleY.ToString("R", ci), sXData, sPts,
                               e.Text.Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " "))
        End Function

        Public Sub SetPrintAllToBlack(bAllToBlack As Boolean)
            m_bPrintAllToBlack = bAllToBlack
        End Sub

        Public Sub SetPrintLineWidth(iWidth As Integer)
            m_iPrintLineWidth = iWidth
        End Sub

        ''' <summary>With print setup on, PrintFile asks for the printer first.</summary>
        Public Sub SetPrintSetup(bSetup As Boolean)
            m_bPrintSetup = bSetup
        End Sub

        ' Print settings of the CAD system's own print screen, which the stand-in does not have:
        ' the drawing is always printed fitted to one page.
        Public Sub SetPrintScale(iScale As Integer)
        End Sub
        Public Sub SetPrintHelpFile(sFile As String)
        End Sub
        Public Sub SetRestorePrintFolder(sFolder As String)
            m_sRestoreFolder = sFolder
        End Sub
        Public Sub EnablePrintScale(bEnable As Boolean)
        End Sub
        Public Sub EnableTileSelect(bEnable As Boolean)
        End Sub
        Public Sub EnablePieceSelect(bEnable As Boolean)
        End Sub
        Public Sub SetPrintReferenceMarkStyle(iStyle As Integer)
        End Sub
        ''' <summary>The next PrintFile prints again a file of the restore folder, and keeps no new copy.</summary>
        Public Sub SetReprint(bReprint As Boolean)
            m_bReprint = bReprint
        End Sub

        ''' <summary>Prints the drawing saved in sFile, fitted to the page; without a printer it says so and returns False.</summary>
        Public Function PrintFile(sFile As String) As Boolean
            Using oFile As New CADControl, doc As New Printing.PrintDocument
                If Not oFile.LoadLAS(sFile) Then Return False
                ' Each new print is kept in the restore folder, from where it can be printed again.
                If m_bReprint Then
                    m_bReprint = False
                ElseIf m_sRestoreFolder <> "" Then
                    File.Copy(sFile, Path.Combine(m_sRestoreFolder, Path.GetFileName(sFile.Replace("\"c, Path.DirectorySeparatorChar))), True)
                End If
                doc.DocumentName = Path.GetFileNameWithoutExtension(sFile)
                If m_bPrintSetup Then
                    Using dlg As New PrintDialog With {.Document = doc}
                        If dlg.ShowDialog() <> DialogResult.OK Then Return False
                    End Using
                End If
                AddHandler doc.PrintPage, Sub(s, pe)
                                              Dim b() As Double = If(oFile.BoxOf(oFile.m_colEntities), New Double() {0, 0, 1, 1})
                                              oFile.Render(pe.Graphics, pe.MarginBounds, b, m_bPrintAllToBlack, m_iPrintLineWidth)
                                          End Sub
                Try
                    doc.Print()
                Catch ex As Printing.InvalidPrinterException
                    MessageBox.Show(ex.Message, doc.DocumentName)
                    Return False
                End Try
            End Using
            Return True
        End Function

#End Region

#Region "Tools"

        ' Tools that wait for the mouse in the CAD system: here they only become the current tool
        ' (the zoom window, 109, also takes its rectangle from the mouse: OnMouseUp).
        Private Sub StartTool(lTool As Long)
            m_lToolId = lTool
            m_ptZoomFrom = Nothing
        End Sub

        Public Sub UserTool(iTool As Integer)
            StartTool(iTool)
        End Sub
        Public Function GetCurrentToolId() As Long
            Return m_lToolId
        End Function
        Public Sub ClearCommand()
            StartTool(0)
        End Sub
        Public Sub AbortTool()
            StartTool(0)
        End Sub
        Public Sub LineTool()
            StartTool(101)
        End Sub
        Public Sub ArcTool()
            StartTool(102)
        End Sub
        Public Sub TrimTool()
            StartTool(103)
        End Sub
        Public Sub MovePointTool()
            StartTool(104)
        End Sub
        Public Sub MeasureAngleTool()
            StartTool(105)
        End Sub
        Public Sub MeasureDistanceTool()
            StartTool(106)
        End Sub
        Public Sub SnapObjectTool()
            StartTool(107)
        End Sub
        Public Sub SnapMidPointTool()
            StartTool(108)
        End Sub
        Public Sub ZoomWindowTool()
            StartTool(109)
        End Sub

#End Region

    End Class

End Namespace
