' Stand-in for DevExpress.XtraEditors.Repository (DevExpress WinForms): the settings ("Properties")
' of the editors. Settings that change what the editor shows are handed on to the editor control.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
            Appearance = New AppearanceObject
        End Sub

        Friend Sub New(ctlEditor As Control)
            Appearance = New AppearanceObject(ctlEditor)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public Property Name As String
        Public Property AutoHeight As Boolean = True

        Private iLoading As Integer

        ''' <summary>True between BeginInit and EndInit: the editor raises no change events then.</summary>
        Public ReadOnly Property IsLoading As Boolean
            Get
                Return iLoading > 0
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            iLoading += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            iLoading -= 1
        End Sub
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItem

        Public Sub New()
        End Sub

        Friend Sub New(ctlEditor As Control)
            MyBase.New(ctlEditor)
        End Sub

        Public ReadOnly Property Buttons As New List(Of EditorButton)
        ''' <summary>Anything but Standard stops typing into the editor (see ComboBoxEdit).</summary>
        Public Property TextEditStyle As TextEditStyles
    End Class

    Public Class RepositoryItemCalcEdit
        Inherits RepositoryItemButtonEdit
    End Class

    ''' <summary>Settings of a ComboBoxEdit: its list is the combo box's own.</summary>
    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit

        Private ReadOnly cmbOwner As ComboBoxEdit

        Friend Sub New(cmbEditor As ComboBoxEdit)
            MyBase.New(cmbEditor)
            cmbOwner = cmbEditor
        End Sub

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return cmbOwner.Items
            End Get
        End Property

        Public ReadOnly Property EditFormat As New FormatInfo
        Public ReadOnly Property AppearanceDropDown As New AppearanceObject

        Public Property DropDownRows As Integer
            Get
                Return cmbOwner.MaxDropDownItems
            End Get
            Set(value As Integer)
                cmbOwner.MaxDropDownItems = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit

        Private ReadOnly seOwner As SpinEdit

        Friend Sub New(seEditor As SpinEdit)
            MyBase.New(seEditor)
            seOwner = seEditor
        End Sub

        ''' <summary>
        ''' SpinStyle is only stored: the up and down buttons of the NumericUpDown stay stacked
        ''' vertically, even for Horizontal.
        ''' </summary>
        Public Property SpinStyle As SpinStyles

        Public Property Increment As Decimal
            Get
                Return seOwner.Increment
            End Get
            Set(value As Decimal)
                seOwner.Increment = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private ReadOnly chkOwner As CheckEdit

        Friend Sub New(chkEditor As CheckEdit)
            MyBase.New(chkEditor)
            chkOwner = chkEditor
        End Sub

        Public Property CheckStyle As CheckStyles
        ''' <summary>Check boxes of one parent with the same index (0 or more) act as radio buttons.</summary>
        Public Property RadioGroupIndex As Integer = -1

        Public Property Caption As String
            Get
                Return chkOwner.Text
            End Get
            Set(value As String)
                chkOwner.Text = value
            End Set
        End Property
    End Class

End Namespace
