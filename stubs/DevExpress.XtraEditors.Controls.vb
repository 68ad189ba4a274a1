' Stand-in for DevExpress.XtraEditors.Controls (DevExpress WinForms): the editor buttons and the
' enumerations that the screens' designer code names.
Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Combo
        DropDown
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum BorderStyles
        [Default]
        Simple
        HotFlat
        UltraFlat
    End Enum

    Public Enum SpinStyles
        Vertical
        Horizontal
    End Enum

    Public Enum CheckStyles
        Standard
        Radio
    End Enum

    ''' <summary>A button of a button editor; the stand-in editors draw their own.</summary>
    Public Class EditorButton
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Property Kind As ButtonPredefines
    End Class

End Namespace
