' Stand-in for DevExpress.Utils (DevExpress WinForms): the appearance settings that the screens'
' designer code sets, the image options, the enumerations it names, and ImageCollection with the
' ImageCollectionStreamer that a form's .resx holds for it.
Imports System.ComponentModel
Imports System.Globalization

Namespace DevExpress.Utils

    Public Enum FormatType
        None
        Numeric
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
    End Enum

    Public Enum GroupElementLocation
        [Default]
        BeforeText
    End Enum

    ''' <summary>
    ''' Font and colours of a part of a control. When the appearance belongs to the control itself,
    ''' a font or colour set here is the control's own.
    ''' </summary>
    Public Class AppearanceObject
        Private ReadOnly ctlOwner As Control
        Private fntFont As Font
        Private colBack As Color
        Private colFore As Color

        Public Sub New()
        End Sub

        Friend Sub New(ctlShown As Control)
            ctlOwner = ctlShown
        End Sub

        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions

        Public Property Font As Font
            Get
                Return fntFont
            End Get
            Set(value As Font)
                fntFont = value
                If ctlOwner IsNot Nothing Then ctlOwner.Font = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return colBack
            End Get
            Set(value As Color)
                colBack = value
                If ctlOwner IsNot Nothing Then ctlOwner.BackColor = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return colFore
            End Get
            Set(value As Color)
                colFore = value
                If ctlOwner IsNot Nothing Then ctlOwner.ForeColor = value
            End Set
        End Property
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property WordWrap As WordWrap
        Public Property HAlignment As HorzAlignment
    End Class

    Public Class FormatInfo
        Public Property FormatType As FormatType
    End Class

    ''' <summary>The picture shown on a button, a bar item or a tab.</summary>
    Public Class ImageOptions
        Private imgImage As Image
        Friend ShowImage As Action(Of Image)

        Public Property Image As Image
            Get
                Return imgImage
            End Get
            Set(value As Image)
                imgImage = value
                If ShowImage IsNot Nothing Then ShowImage(value)
            End Set
        End Property
    End Class

    ''' <summary>A list of pictures that other controls show by index.</summary>
    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Images As New ImageCollectionImages

        ''' <summary>The pictures stored in the form's resources; they replace the current list.</summary>
        Public WriteOnly Property ImageStream As ImageCollectionStreamer
            Set(value As ImageCollectionStreamer)
                Images.Clear()
                If value IsNot Nothing Then Images.AddRange(value.Images)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ImageCollectionImages
        Inherits List(Of Image)

        ''' <summary>
        ''' Gives the picture at iIndex its key (the keys are not looked up). A picture that the
        ''' stored list lacks is a blank placeholder.
        ''' </summary>
        Public Sub SetKeyName(iIndex As Integer, sKey As String)
            Do While Count <= iIndex
                Add(New Bitmap(16, 16))
            Loop
        End Sub
    End Class

    ''' <summary>
    ''' The pictures of an ImageCollection as a form's .resx holds them: binary-serialized, or
    ''' converted from a string (any string gives an empty list).
    ''' </summary>
    <Serializable, TypeConverter(GetType(ImageCollectionStreamerConverter))>
    Public Class ImageCollectionStreamer
        Public ReadOnly Images As New List(Of Image)
    End Class

    Public Class ImageCollectionStreamerConverter
        Inherits TypeConverter

        Public Overrides Function CanConvertFrom(context As ITypeDescriptorContext, sourceType As Type) As Boolean
            Return sourceType Is GetType(String) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function

        Public Overrides Function ConvertFrom(context As ITypeDescriptorContext, culture As CultureInfo, value As Object) As Object
            If TypeOf value Is String Then Return New ImageCollectionStreamer
            Return MyBase.ConvertFrom(context, culture, value)
        End Function
    End Class

End Namespace
