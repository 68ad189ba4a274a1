' Stand-in for DevExpress.LookAndFeel, DevExpress.Skins and DevExpress.UserSkins (DevExpress WinForms
' skins): the calls that choose and enable skins are accepted and change nothing on screen.
Namespace DevExpress.LookAndFeel

    Public Class UserLookAndFeel
        Public Property SkinName As String
        Public Property UseDefaultLookAndFeel As Boolean = True

        Public Sub SetSkinStyle(sSkinName As String)
            SkinName = sSkinName
        End Sub
    End Class

End Namespace

Namespace DevExpress.Skins

    Public Class SkinManager
        Public Shared ReadOnly Property [Default] As New SkinManager

        Public Sub RegisterAssembly(asmSkins As System.Reflection.Assembly)
        End Sub

        Public Shared Sub EnableFormSkins()
        End Sub

        Public Shared Sub EnableFormSkinsIfNotVista()
        End Sub

        Public Shared Sub EnableMdiFormSkins()
        End Sub
    End Class

End Namespace

Namespace DevExpress.UserSkins

    Public Class BonusSkins
    End Class

End Namespace
