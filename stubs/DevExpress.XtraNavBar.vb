' Stand-in for DevExpress.XtraNavBar (DevExpress WinForms navigation bar), drawn on a
' ScrollableControl: each visible group as a header and, below an expanded group, its links with
' their small pictures. A click on a header opens or closes the group; a click on a link raises
' LinkClicked.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraNavBar

    Public Enum NavBarHitTest
        None
        Group
        Link
    End Enum

    Public Delegate Sub NavBarLinkEventHandler(sender As Object, e As NavBarLinkEventArgs)

    Public Class NavBarLinkEventArgs
        Inherits EventArgs

        Public Sub New(nbilLink As NavBarItemLink)
            Link = nbilLink
        End Sub

        Public ReadOnly Property Link As NavBarItemLink
    End Class

    Public Class NavBarHitInfo
        Public Property HitTest As NavBarHitTest
        Public Property Group As NavBarGroup
        Public Property Link As NavBarItemLink
    End Class

    Public Class NavBarAppearances
        Public ReadOnly Property ButtonDisabled As New AppearanceObject
        Public ReadOnly Property ButtonHotTracked As New AppearanceObject
        Public ReadOnly Property ButtonPressed As New AppearanceObject
        Public ReadOnly Property GroupBackground As New AppearanceObject
        Public ReadOnly Property GroupHeader As New AppearanceObject
        Public ReadOnly Property GroupHeaderActive As New AppearanceObject
        Public ReadOnly Property GroupHeaderHotTracked As New AppearanceObject
        Public ReadOnly Property GroupHeaderPressed As New AppearanceObject
        Public ReadOnly Property Item As New AppearanceObject
        Public ReadOnly Property ItemActive As New AppearanceObject
        Public ReadOnly Property ItemDisabled As New AppearanceObject
        Public ReadOnly Property ItemHotTracked As New AppearanceObject
        Public ReadOnly Property ItemPressed As New AppearanceObject
    End Class

    Public Class NavPaneOptions
        Public Property ExpandedWidth As Integer
    End Class

    Public Class NavBarControl
        Inherits ScrollableControl
        Implements ISupportInitialize

        Private iUpdates As Integer
        Private hiPressed As NavBarHitInfo

        Public Event LinkClicked As NavBarLinkEventHandler

        Public Sub New()
            Groups = New NavBarGroupCollection(Me)
            Items = New NavBarItemCollection(Me)
            AutoScroll = True
            DoubleBuffered = True
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public ReadOnly Property Groups As NavBarGroupCollection
        Public ReadOnly Property Items As NavBarItemCollection
        ''' <summary>
        ''' Layout and painting read only the Font of GroupHeader and Item; colors and every other
        ''' appearance are ignored and the bar paints in fixed system colors, unlike DevExpress,
        ''' which applies them.
        ''' </summary>
        Public ReadOnly Property Appearance As New NavBarAppearances
        ''' <summary>
        ''' ExpandedWidth is stored but nothing in this stub reads it, while DevExpress uses it for
        ''' the width of the expanded navigation pane.
        ''' </summary>
        Public ReadOnly Property OptionsNavPane As New NavPaneOptions
        ''' <summary>
        ''' A plain value here: setting it changes neither what is shown nor how it is drawn, unlike
        ''' DevExpress, where it selects the bar's active group.
        ''' </summary>
        Public Property ActiveGroup As NavBarGroup
        ''' <summary>
        ''' LargeImages and StoreDefaultPaintStyleName are only stored, with no effect on drawing;
        ''' SmallImages is drawn only when it holds an ImageCollection.
        ''' </summary>
        Public Property LargeImages As Object
        Public Property SmallImages As Object
        Public Property StoreDefaultPaintStyleName As Boolean

        Public Sub BeginUpdate()
            iUpdates += 1
        End Sub

        Public Sub EndUpdate()
            iUpdates -= 1
            ShowGroups()
        End Sub

        Friend Sub ShowGroups()
            If iUpdates > 0 Then Return
            Dim lstRows = LayoutRows()
            AutoScrollMinSize = New Size(0, If(lstRows.Count = 0, 0, lstRows.Last.Bounds.Bottom - AutoScrollPosition.Y))
            Invalidate()
        End Sub

        Private Class NavRow
            Public Bounds As Rectangle
            Public Group As NavBarGroup
            Public Link As NavBarItemLink
        End Class

        ''' <summary>The header of each visible group and the links of the expanded ones, top to bottom.</summary>
        Private Function LayoutRows() As List(Of NavRow)
            Dim lstRows As New List(Of NavRow)
            Dim iTop As Integer = AutoScrollPosition.Y
            Dim iHeader As Integer = If(Appearance.GroupHeader.Font, Font).Height + 10
            Dim iLink As Integer = Math.Max(If(Appearance.Item.Font, Font).Height, 16) + 6
            For Each nbgGroup In Groups
                If Not nbgGroup.Visible Then Continue For
                lstRows.Add(New NavRow With {.Bounds = New Rectangle(0, iTop, ClientSize.Width, iHeader), .Group = nbgGroup})
                iTop += iHeader
                If Not nbgGroup.Expanded Then Continue For
                For Each nbilLink In nbgGroup.ItemLinks
                    lstRows.Add(New NavRow With {.Bounds = New Rectangle(0, iTop, ClientSize.Width, iLink),
                                                 .Group = nbgGroup, .Link = nbilLink})
                    iTop += iLink
                Next
            Next
            Return lstRows
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim icImages = TryCast(SmallImages, ImageCollection)
            For Each nrRow In LayoutRows()
                If nrRow.Link Is Nothing Then
                    Dim rcHeader = Rectangle.Inflate(nrRow.Bounds, -1, -1)
                    e.Graphics.FillRectangle(SystemBrushes.ControlLight, rcHeader)
                    e.Graphics.DrawRectangle(SystemPens.ControlDark, rcHeader)
                    TextRenderer.DrawText(e.Graphics, If(nrRow.Group.Expanded, "- ", "+ ") & nrRow.Group.Caption,
                                          If(Appearance.GroupHeader.Font, Font), rcHeader, SystemColors.ControlText,
                                          TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                Else
                    Dim rcLink = nrRow.Bounds
                    Dim iImage = nrRow.Link.Item.SmallImageIndex
                    If icImages IsNot Nothing AndAlso iImage >= 0 AndAlso iImage < icImages.Images.Count Then
                        e.Graphics.DrawImage(icImages.Images(iImage), 8, rcLink.Top + (rcLink.Height - 16) \ 2, 16, 16)
                    End If
                    TextRenderer.DrawText(e.Graphics, nrRow.Link.Item.Caption, If(Appearance.Item.Font, Font),
                                          New Rectangle(28, rcLink.Top, rcLink.Width - 28, rcLink.Height), SystemColors.HotTrack,
                                          TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Only two kinds of hit are told apart here, a group header row and a whole link row,
        ''' while DevExpress hit info also separates finer parts such as a link's caption and image.
        ''' </summary>
        Public Function CalcHitInfo(ptHit As Point) As NavBarHitInfo
            Dim hiInfo As New NavBarHitInfo
            For Each nrRow In LayoutRows()
                If nrRow.Bounds.Contains(ptHit) Then
                    hiInfo.Group = nrRow.Group
                    hiInfo.Link = nrRow.Link
                    hiInfo.HitTest = If(nrRow.Link Is Nothing, NavBarHitTest.Group, NavBarHitTest.Link)
                End If
            Next
            Return hiInfo
        End Function

        ''' <summary>The place pressed is taken before the screen's MouseDown handler can move the groups.</summary>
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            hiPressed = CalcHitInfo(e.Location)
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim hiClick = hiPressed
            hiPressed = Nothing
            If hiClick Is Nothing OrElse Not ClientRectangle.Contains(e.Location) Then Return
            If hiClick.HitTest = NavBarHitTest.Group Then
                hiClick.Group.Expanded = Not hiClick.Group.Expanded
            ElseIf hiClick.HitTest = NavBarHitTest.Link Then
                RaiseEvent LinkClicked(Me, New NavBarLinkEventArgs(hiClick.Link))
            End If
        End Sub

        Protected Overrides Sub OnScroll(se As ScrollEventArgs)
            MyBase.OnScroll(se)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            BeginUpdate()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            EndUpdate()
        End Sub
    End Class

    Public Class NavBarGroupCollection
        Inherits Collection(Of NavBarGroup)

        Private ReadOnly nbcOwner As NavBarControl

        Friend Sub New(nbcGroups As NavBarControl)
            nbcOwner = nbcGroups
        End Sub

        Public Sub AddRange(nbgGroups As NavBarGroup())
            For Each nbgGroup In nbgGroups
                Add(nbgGroup)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As NavBarGroup)
            MyBase.InsertItem(index, item)
            item.nbcOwner = nbcOwner
            nbcOwner.ShowGroups()
        End Sub
    End Class

    ''' <summary>The items of the bar: clearing them takes their links out of every group.</summary>
    Public Class NavBarItemCollection
        Inherits Collection(Of NavBarItem)

        Private ReadOnly nbcOwner As NavBarControl

        Friend Sub New(nbcItems As NavBarControl)
            nbcOwner = nbcItems
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            For Each nbgGroup In nbcOwner.Groups
                nbgGroup.ItemLinks.Clear()
            Next
        End Sub
    End Class

    Public Class NavBarGroupImageOptions
        Public Property LargeImageIndex As Integer = -1
    End Class

    Public Class NavBarGroup
        Inherits Component

        Private sCaption As String = ""
        Private bVisible As Boolean = True
        Private bExpanded As Boolean
        Friend nbcOwner As NavBarControl

        Public Sub New()
            ItemLinks = New NavBarItemLinkCollection(Me)
        End Sub

        Public ReadOnly Property ItemLinks As NavBarItemLinkCollection
        ''' <summary>
        ''' Group appearances and image options are stored but never read; headers are drawn with
        ''' only the caption and a +/- sign in system colors, unlike DevExpress, which applies them.
        ''' </summary>
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearancePressed As New AppearanceObject
        Public ReadOnly Property AppearanceHotTracked As New AppearanceObject
        Public ReadOnly Property ImageOptions As New NavBarGroupImageOptions
        Public Property Name As String
        Public Property Tag As Object

        Public Property Caption As String
            Get
                Return sCaption
            End Get
            Set(value As String)
                sCaption = value
                Refresh()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return bVisible
            End Get
            Set(value As Boolean)
                bVisible = value
                Refresh()
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return bExpanded
            End Get
            Set(value As Boolean)
                bExpanded = value
                Refresh()
            End Set
        End Property

        Friend Sub Refresh()
            If nbcOwner IsNot Nothing Then nbcOwner.ShowGroups()
        End Sub
    End Class

    Public Class NavBarItemLinkCollection
        Inherits Collection(Of NavBarItemLink)

        Private ReadOnly nbgOwner As NavBarGroup

        Friend Sub New(nbgLinks As NavBarGroup)
            nbgOwner = nbgLinks
        End Sub

        ''' <summary>Links the item into the group, and adds it to the items of the bar.</summary>
        Public Overloads Function Add(nbiItem As NavBarItem) As NavBarItemLink
            Dim nbilLink As New NavBarItemLink(nbiItem, nbgOwner)
            Add(nbilLink)
            Dim nbcBar = nbgOwner.nbcOwner
            If nbcBar IsNot Nothing AndAlso Not nbcBar.Items.Contains(nbiItem) Then nbcBar.Items.Add(nbiItem)
            Return nbilLink
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As NavBarItemLink)
            MyBase.InsertItem(index, item)
            nbgOwner.Refresh()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            nbgOwner.Refresh()
        End Sub
    End Class

    Public Class NavBarItem
        Inherits Component

        Public Sub New(sCaption As String)
            Caption = sCaption
        End Sub

        ''' <summary>
        ''' A plain auto-property: changing it after the bar is shown does not repaint the bar in
        ''' this stub, while DevExpress updates the captions of the item's links.
        ''' </summary>
        Public Property Caption As String
        Public Property SmallImageIndex As Integer = -1
        Public Property Tag As Object
    End Class

    Public Class NavBarItemLink
        Friend Sub New(nbiItem As NavBarItem, nbgGroup As NavBarGroup)
            Item = nbiItem
            Group = nbgGroup
        End Sub

        Public ReadOnly Property Item As NavBarItem
        Public ReadOnly Property Group As NavBarGroup
    End Class

End Namespace
