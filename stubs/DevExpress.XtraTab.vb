' Stand-in for DevExpress.XtraTab (DevExpress WinForms tab control) on TabControl: TabPages holds
' every page, also the hidden ones, so that a page keeps its index; the tab control shows the pages
' whose PageVisible is set, and raises SelectedPageChanged when another page comes to the front.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraTab

    Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)

    Public Class TabPageChangedEventArgs
        Inherits EventArgs

        Public Sub New(tpPage As XtraTabPage)
            Page = tpPage
        End Sub

        Public ReadOnly Property Page As XtraTabPage
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private tpShown As XtraTabPage
        Private tpToSelect As XtraTabPage
        Private bInitializing As Boolean

        Public Event SelectedPageChanged As TabPageChangedEventHandler

        Public Sub New()
            TabPages = New XtraTabPageCollection(Me)
        End Sub

        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
        Public Shadows ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearancePage As New PageAppearance

        ''' <summary>A page that is not shown yet is brought to the front once it is.</summary>
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                If MyBase.TabPages.Contains(value) Then SelectedTab = value Else tpToSelect = value
            End Set
        End Property

        Public Property SelectedTabPageIndex As Integer
            Get
                Return TabPages.IndexOf(SelectedTabPage)
            End Get
            Set(value As Integer)
                SelectedTabPage = TabPages(value)
            End Set
        End Property

        ''' <summary>Shows the pages whose PageVisible is set, in the order of TabPages.</summary>
        Friend Sub ShowPages()
            Dim iShown As Integer = 0
            For Each tpPage In TabPages
                Dim bShown = MyBase.TabPages.Contains(tpPage)
                If tpPage.PageVisible Then
                    If Not bShown Then MyBase.TabPages.Insert(iShown, tpPage)
                    iShown += 1
                ElseIf bShown Then
                    ' The selected page first hands the front to the next one, which TabControl
                    ' would leave hidden when it moves into the removed page's place.
                    If tpPage Is SelectedTab AndAlso iShown + 1 < MyBase.TabPages.Count Then SelectedIndex = iShown + 1
                    MyBase.TabPages.Remove(tpPage)
                End If
            Next
            If tpToSelect IsNot Nothing AndAlso MyBase.TabPages.Contains(tpToSelect) Then
                SelectedTab = tpToSelect
                tpToSelect = Nothing
            End If
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If bInitializing OrElse SelectedTabPage Is tpShown Then Return
            tpShown = SelectedTabPage
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(tpShown))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            bInitializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            bInitializing = False
            tpShown = SelectedTabPage
        End Sub
    End Class

    Public Class XtraTabPageCollection
        Inherits Collection(Of XtraTabPage)

        Private ReadOnly tcOwner As XtraTabControl

        Friend Sub New(tcPages As XtraTabControl)
            tcOwner = tcPages
        End Sub

        Public Sub AddRange(tpPages As XtraTabPage())
            For Each tpPage In tpPages
                Add(tpPage)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As XtraTabPage)
            MyBase.InsertItem(index, item)
            item.tcOwner = tcOwner
            tcOwner.ShowPages()
        End Sub
    End Class

    Public Class PageAppearance
        Public ReadOnly Property Header As New AppearanceObject
        Public ReadOnly Property HeaderActive As New AppearanceObject
        Public ReadOnly Property HeaderHotTracked As New AppearanceObject
    End Class

    Public Class XtraTabPage
        Inherits TabPage

        Private bPageVisible As Boolean = True
        Friend tcOwner As XtraTabControl

        Public ReadOnly Property Appearance As New PageAppearance
        Public ReadOnly Property ImageOptions As New ImageOptions

        Public Property PageVisible As Boolean
            Get
                Return bPageVisible
            End Get
            Set(value As Boolean)
                bPageVisible = value
                If tcOwner IsNot Nothing Then tcOwner.ShowPages()
            End Set
        End Property
    End Class

End Namespace
