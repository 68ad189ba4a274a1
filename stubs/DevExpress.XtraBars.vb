' Stand-in for DevExpress.XtraBars (DevExpress WinForms bar manager): each Bar shows as a ToolStrip
' in the BarDockControl of its side of the form; each item of a bar shows as a ToolStrip item (a
' button, a label, a drop-down of further items or a text box) with its caption and picture, and a
' click on it raises the item's ItemClick.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

    ''' <summary>Top keeps the value of System.Windows.Forms.DockStyle.Top.</summary>
    Public Enum BarDockStyle
        None = 0
        Top = 1
    End Enum

    Public Enum BarCanDockStyle
        All
        Top
    End Enum

    Public Enum BarLinkUserDefines
        PaintStyle
    End Enum

    Public Enum BarItemPaintStyle
        CaptionGlyph
        CaptionInMenu
    End Enum

    Public Enum BarItemLinkAlignment
        [Default]
        Right
    End Enum

    Public Enum BarItemVisibility
        Always
        Never
    End Enum

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public Sub New(biItem As BarItem)
            Item = biItem
        End Sub

        Public ReadOnly Property Item As BarItem
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property Categories As New List(Of BarManagerCategory)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        ''' <summary>
        ''' Form is only stored. Bars go into the dock controls listed in DockControls, whereas
        ''' DevExpress docks them on the form named here.
        ''' </summary>
        Public Property Form As Control
        Public Property MaxItemId As Integer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' Puts each bar, as a ToolStrip, into the dock control of its side (the first bar outermost);
        ''' the dock control takes the height of its bars.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each oBar In Bars
                Dim bdcSide = DockControls.Find(Function(bdc) bdc.Dock = CType(oBar.DockStyle, DockStyle))
                If bdcSide Is Nothing Then Continue For
                Dim tsBar As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden, .Text = oBar.Text}
                LinkPersistInfo.AddLinks(tsBar.Items, oBar.LinksPersistInfo, False)
                bdcSide.Controls.Add(tsBar)
                tsBar.BringToFront()
                bdcSide.Height = bdcSide.Controls.Cast(Of Control).Sum(Function(ctl) ctl.GetPreferredSize(Size.Empty).Height)
            Next
        End Sub
    End Class

    Public Class BarDockControl
        Inherits Control

        Public Property Manager As BarManager
    End Class

    Public Class BarManagerCategory
        Public Sub New(sName As String, gCategory As Guid)
            Name = sName
            Guid = gCategory
        End Sub

        Public Property Name As String
        Public Property Guid As Guid
    End Class

    ''' <summary>
    ''' Each option is only stored. A bar shows as a ToolStrip without a grip that the user cannot
    ''' move, close or customize, whatever these flags say.
    ''' </summary>
    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean
        Public Property DisableClose As Boolean
        Public Property DisableCustomization As Boolean
        Public Property DrawDragBorder As Boolean
        Public Property DrawBorder As Boolean
        Public Property UseWholeRow As Boolean
    End Class

    Public Class Bar
        Public Property BarName As String
        Public Property Text As String
        ''' <summary>
        ''' DockCol and DockRow are only stored. Bars of one side stack in the order of Bars, the
        ''' first outermost, whereas DevExpress places them by row and column.
        ''' </summary>
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle
        Public Property CanDockStyle As BarCanDockStyle
        Public ReadOnly Property OptionsBar As New BarOptions
        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
    End Class

    ''' <summary>One place of an item on a bar or in a drop-down.</summary>
    Public Class LinkPersistInfo
        Private ReadOnly biItem As BarItem
        Private ReadOnly bVisible As Boolean = True
        Private ReadOnly bBeginGroup As Boolean

        Public Sub New(item As BarItem)
            biItem = item
        End Sub

        Public Sub New(item As BarItem, beginGroup As Boolean)
            biItem = item
            bBeginGroup = beginGroup
        End Sub

        ''' <summary>
        ''' The paint style is ignored, so the item shows caption and picture as on any other link;
        ''' DevExpress applies the link's own paint style. The next constructor also ignores the key
        ''' tip, the width and the edit width.
        ''' </summary>
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            biItem = item
        End Sub

        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, keyTip As String, visible As Boolean,
                       beginGroup As Boolean, mostRecentlyUsed As Boolean, userWidth As Integer, userEditWidth As Object,
                       paintStyle As BarItemPaintStyle)
            biItem = item
            bVisible = visible
            bBeginGroup = beginGroup
        End Sub

        ''' <summary>
        ''' Shows the items of the visible links, with a separator before a link that begins a group
        ''' (but the first).
        ''' </summary>
        Friend Shared Sub AddLinks(tsicItems As ToolStripItemCollection, lstLinks As List(Of LinkPersistInfo), bInMenu As Boolean)
            For Each lpiLink In lstLinks.Where(Function(lpi) lpi.bVisible)
                If lpiLink.bBeginGroup AndAlso tsicItems.Count > 0 Then tsicItems.Add(New ToolStripSeparator)
                tsicItems.Add(lpiLink.biItem.CreateItem(bInMenu))
            Next
        End Sub
    End Class

    Public Class BarItemAppearances
        Public ReadOnly Property Normal As New AppearanceObject
    End Class

    ''' <summary>
    ''' An item of the bars. Its caption, picture, state and visibility show on every ToolStrip item
    ''' made for it, also when they change later.
    ''' </summary>
    Public Class BarItem
        Inherits Component

        Private ReadOnly lstShown As New List(Of ToolStripItem)
        Private sCaption As String = ""
        Private bEnabled As Boolean = True
        Private bivVisibility As BarItemVisibility

        Public Event ItemClick As ItemClickEventHandler

        Public Sub New()
            ImageOptions.ShowImage = Sub(img) ShowState()
        End Sub

        Public Property Name As String
        Public Property Tag As Object
        Public Property Id As Integer
        Public Property CategoryGuid As Guid
        Public Property Alignment As BarItemLinkAlignment
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public ReadOnly Property ItemAppearance As New BarItemAppearances
        Public ReadOnly Property ItemInMenuAppearance As New BarItemAppearances

        Public Property Caption As String
            Get
                Return sCaption
            End Get
            Set(value As String)
                sCaption = value
                ShowState()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return bEnabled
            End Get
            Set(value As Boolean)
                bEnabled = value
                ShowState()
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return bivVisibility
            End Get
            Set(value As BarItemVisibility)
                bivVisibility = value
                ShowState()
            End Set
        End Property

        Friend Overridable Function NewToolStripItem(bInMenu As Boolean) As ToolStripItem
            If bInMenu Then Return New ToolStripMenuItem
            Return New ToolStripButton
        End Function

        Friend Function CreateItem(bInMenu As Boolean) As ToolStripItem
            Dim tsiShown = NewToolStripItem(bInMenu)
            Dim fntItem = If(bInMenu, ItemInMenuAppearance, ItemAppearance).Normal.Font
            If fntItem IsNot Nothing Then tsiShown.Font = fntItem
            tsiShown.ImageScaling = ToolStripItemImageScaling.None
            If Alignment = BarItemLinkAlignment.Right Then tsiShown.Alignment = ToolStripItemAlignment.Right
            AddHandler tsiShown.Click, Sub() RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
            lstShown.Add(tsiShown)
            ShowState()
            Return tsiShown
        End Function

        Private Sub ShowState()
            For Each tsiShown In lstShown
                If TypeOf tsiShown Is ToolStripTextBox Then tsiShown.ToolTipText = sCaption Else tsiShown.Text = sCaption
                tsiShown.Image = ImageOptions.Image
                tsiShown.Enabled = bEnabled
                tsiShown.Visible = (bivVisibility <> BarItemVisibility.Never)
            Next
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    Public Class BarStaticItem
        Inherits BarItem

        Public Property TextAlignment As StringAlignment

        Friend Overrides Function NewToolStripItem(bInMenu As Boolean) As ToolStripItem
            Return New ToolStripLabel
        End Function
    End Class

    ''' <summary>An item that opens a drop-down list of further items.</summary>
    Public Class BarSubItem
        Inherits BarItem

        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)

        Friend Overrides Function NewToolStripItem(bInMenu As Boolean) As ToolStripItem
            Dim tsdiShown As ToolStripDropDownItem
            If bInMenu Then tsdiShown = New ToolStripMenuItem Else tsdiShown = New ToolStripDropDownButton
            LinkPersistInfo.AddLinks(tsdiShown.DropDownItems, LinksPersistInfo, True)
            Return tsdiShown
        End Function
    End Class

    ''' <summary>
    ''' An editor on a bar, shown as a text box with its caption as tip. With a calculator editor,
    ''' Enter replaces the arithmetic typed in the box by its result.
    ''' </summary>
    Public Class BarEditItem
        Inherits BarItem

        Public Property Edit As RepositoryItem

        Friend Overrides Function NewToolStripItem(bInMenu As Boolean) As ToolStripItem
            Dim tstbEdit As New ToolStripTextBox
            tstbEdit.TextBox.MinimumSize = New Size(100, 0)
            If TypeOf Edit Is RepositoryItemCalcEdit Then
                AddHandler tstbEdit.KeyDown,
                    Sub(sender, e)
                        If e.KeyCode <> Keys.Enter Then Return
                        Try
                            ' DevExpress opens a calculator drop-down. Here only the typed
                            ' arithmetic is evaluated, by DataTable.Compute: "2*3+1" becomes "7".
                            ' Text that Compute rejects with a DataException stays as typed.
                            tstbEdit.Text = Convert.ToString(New DataTable().Compute(tstbEdit.Text, ""))
                        Catch exCalc As DataException
                        End Try
                    End Sub
            End If
            Return tstbEdit
        End Function
    End Class

End Namespace
