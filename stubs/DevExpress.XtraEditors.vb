' Stand-in for DevExpress.XtraEditors (DevExpress WinForms editors and containers): each control on
' the nearest System.Windows.Forms control, with the members that the screens set and read.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
    End Enum

    Public Enum ImageLocation
        [Default]
        MiddleCenter
    End Enum

    Public Class XtraForm
        Inherits Form

        Public Sub New()
            Appearance = New AppearanceObject(Me)
            IconOptions = New FormIconOptions(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property LookAndFeel As New Global.DevExpress.LookAndFeel.UserLookAndFeel
        Public ReadOnly Property IconOptions As FormIconOptions

        ''' <summary>
        ''' Under Mono without a browser engine, every WebBrowser that has not yet been asked for
        ''' its navigation stops working (Navigate throws) once any browser is disposed, until a new
        ''' browser is made; one that has been asked keeps working. So before the screen's own Load
        ''' handlers run, a new browser is made (never finalized, which would stop them again) and
        ''' each browser of the screen is asked once.
        ''' </summary>
        Protected Overrides Sub OnLoad(e As EventArgs)
            GC.SuppressFinalize(New WebBrowser())
            Dim stkControls As New Stack(Of Control)(Controls.Cast(Of Control)())
            Do While stkControls.Count > 0
                Dim ctl = stkControls.Pop()
                If TypeOf ctl Is WebBrowser Then
                    Dim bCanGoBack = DirectCast(ctl, WebBrowser).CanGoBack
                End If
                For Each ctlChild As Control In ctl.Controls
                    stkControls.Push(ctlChild)
                Next
            Loop
            MyBase.OnLoad(e)
        End Sub
    End Class

    Public Class FormIconOptions
        Private ReadOnly frmOwner As Form

        Friend Sub New(frmShown As Form)
            frmOwner = frmShown
        End Sub

        Public Property Icon As Icon
            Get
                Return frmOwner.Icon
            End Get
            Set(value As Icon)
                frmOwner.Icon = value
            End Set
        End Property
    End Class

    ''' <summary>A label that sizes itself to its text unless AutoSizeMode is None.</summary>
    Public Class LabelControl
        Inherits Label

        Private asmMode As LabelAutoSizeMode

        Public Sub New()
            Appearance = New AppearanceObject(Me)
            AutoSize = True
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject

        Public Shadows Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return asmMode
            End Get
            Set(value As LabelAutoSizeMode)
                asmMode = value
                AutoSize = (value <> LabelAutoSizeMode.None)
            End Set
        End Property
    End Class

    Public Class HyperlinkLabelControl
        Inherits LinkLabel

        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
    End Class

    ''' <summary>
    ''' A combo box whose text may hold any value, also one that is not in the list. With a
    ''' TextEditStyle other than Standard the user picks from the list and cannot type.
    ''' </summary>
    Public Class ComboBoxEdit
        Inherits ComboBox

        Public Sub New()
            Properties = New RepositoryItemComboBox(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemComboBox

        Public Property EditValue As Object
            Get
                If SelectedIndex >= 0 Then Return SelectedItem
                Return Text
            End Get
            Set(value As Object)
                Text = If(value Is Nothing, "", value.ToString)
            End Set
        End Property

        ''' <summary>An index outside the list clears the selection.</summary>
        Public Shadows Property SelectedIndex As Integer
            Get
                Return MyBase.SelectedIndex
            End Get
            Set(value As Integer)
                If value < -1 OrElse value >= Items.Count Then value = -1
                MyBase.SelectedIndex = value
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If Properties.TextEditStyle <> TextEditStyles.Standard Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        ''' <summary>A disposed editor, one of a closed screen, raises no more changes.</summary>
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            If IsDisposed Then Return
            MyBase.OnSelectedIndexChanged(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If Properties.TextEditStyle <> TextEditStyles.Standard AndAlso e.KeyCode = Keys.Delete Then e.Handled = True
            MyBase.OnKeyDown(e)
        End Sub
    End Class

    ''' <summary>
    ''' A number box with no lower or upper limit that shows as many decimals as its value or
    ''' its step need. A press of its up or down button raises Click, as a click on the editor does.
    ''' </summary>
    Public Class SpinEdit
        Inherits NumericUpDown

        Private bParsing As Boolean

        Public Sub New()
            Minimum = Decimal.MinValue
            Maximum = Decimal.MaxValue
            Properties = New RepositoryItemSpinEdit(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemSpinEdit
        Public Property MenuManager As Object

        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(value As Object)
                Me.Value = Convert.ToDecimal(value)
            End Set
        End Property

        ''' <summary>Text given to the editor is its value at once.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                If bParsing Then Return
                bParsing = True
                ValidateEditText()
                bParsing = False
            End Set
        End Property

        ''' <summary>Raised with ValueChanged, whenever the value changes.</summary>
        Public Event EditValueChanged As EventHandler

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            DecimalPlaces = Math.Max(DecimalsOf(Value), DecimalsOf(Increment))
            MyBase.OnValueChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub

        Private Shared Function DecimalsOf(dNumber As Decimal) As Integer
            Dim iPlaces As Integer = 0
            Do While iPlaces < 6 AndAlso Math.Round(dNumber, iPlaces) <> dNumber
                iPlaces += 1
            Loop
            Return iPlaces
        End Function

        ''' <summary>A typed value is taken when the editor loses the focus.</summary>
        Protected Overrides Sub OnLeave(e As EventArgs)
            ValidateEditText()
            MyBase.OnLeave(e)
        End Sub

        Public Overrides Sub UpButton()
            MyBase.UpButton()
            OnClick(EventArgs.Empty)
        End Sub

        Public Overrides Sub DownButton()
            MyBase.DownButton()
            OnClick(EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' A check box. With Properties.RadioGroupIndex set, checking it clears the boxes of the same
    ''' parent and group, and a click does not clear it.
    ''' </summary>
    Public Class CheckEdit
        Inherits CheckBox

        Public Sub New()
            Properties = New RepositoryItemCheckEdit(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit

        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = Convert.ToBoolean(value)
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Properties.IsLoading Then Return
            If Checked AndAlso Properties.RadioGroupIndex >= 0 AndAlso Parent IsNot Nothing Then
                For Each ctl As Control In Parent.Controls
                    Dim chkOther = TryCast(ctl, CheckEdit)
                    If chkOther IsNot Nothing AndAlso chkOther IsNot Me AndAlso
                       chkOther.Properties.RadioGroupIndex = Properties.RadioGroupIndex Then chkOther.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            If Checked AndAlso Properties.RadioGroupIndex >= 0 Then
                AutoCheck = False
                MyBase.OnClick(e)
                AutoCheck = True
            Else
                MyBase.OnClick(e)
            End If
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button

        Private Shared ReadOnly ttTips As New ToolTip
        Private sToolTip As String

        Public Sub New()
            Appearance = New AppearanceObject(Me)
            ImageOptions = New SimpleButtonImageOptions With {.ShowImage = Sub(img) Me.Image = img}
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property ImageOptions As SimpleButtonImageOptions
        Public Property ButtonStyle As BorderStyles

        Public Property ToolTip As String
            Get
                Return sToolTip
            End Get
            Set(value As String)
                sToolTip = value
                ttTips.SetToolTip(Me, value)
            End Set
        End Property
    End Class

    Public Class SimpleButtonImageOptions
        Inherits ImageOptions

        Public Property Location As ImageLocation
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Public ReadOnly Property CaptionImageOptions As New GroupCaptionImageOptions
        Public Property ContentImageAlignment As ContentAlignment

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GroupCaptionImageOptions
        Public Property Location As GroupElementLocation
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Shadows Property BorderStyle As BorderStyles

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraScrollableControl
        Inherits ScrollableControl

        Public Sub New()
            AutoScroll = True
            Appearance = New AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property LookAndFeel As New Global.DevExpress.LookAndFeel.UserLookAndFeel
    End Class

    ''' <summary>A list box whose items may name a picture; the screens give it no pictures to show.</summary>
    Public Class ImageListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject

        Public Shadows ReadOnly Property Items As ImageListBoxItemCollection
            Get
                Return CType(MyBase.Items, ImageListBoxItemCollection)
            End Get
        End Property

        Protected Overrides Function CreateItemCollection() As ObjectCollection
            Return New ImageListBoxItemCollection(Me)
        End Function

        Public Property SortOrder As SortOrder
            Get
                Return If(Sorted, SortOrder.Ascending, SortOrder.None)
            End Get
            Set(value As SortOrder)
                Sorted = (value <> SortOrder.None)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ImageListBoxItemCollection
        Inherits ListBox.ObjectCollection

        Friend Sub New(lstOwner As ImageListBoxControl)
            MyBase.New(lstOwner)
        End Sub

        Public Overloads Function Add(oItem As Object, iImageIndex As Integer) As Integer
            Return Add(oItem)
        End Function
    End Class

    Public Class XtraMessageBox
        ''' <summary>Shows a message box and returns the button the user pressed.</summary>
        Public Shared Function Show(sText As String, Optional sCaption As String = "",
                                    Optional mbbButtons As MessageBoxButtons = MessageBoxButtons.OK,
                                    Optional mbiIcon As MessageBoxIcon = MessageBoxIcon.None) As DialogResult
            Return MessageBox.Show(sText, sCaption, mbbButtons, mbiIcon)
        End Function
    End Class

End Namespace
