' Declares the designer-held controls of a DevExpress form: an image list, a scrollable panel, two
' reset buttons and two web browsers. It also declares private state fields. Being Partial, it
' merges with the class's other parts.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPants
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnBPantReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFPantReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents webSummary As System.Windows.Forms.WebBrowser
    Friend WithEvents webDefaults As System.Windows.Forms.WebBrowser

    ''' <summary>
    ''' Dim at class level makes these fields Private. Until assigned, the Boolean defaults to False
    ''' and the Strings to Nothing.
    ''' </summary>
    Dim bIsLoading As Boolean
    Dim sImagePath As String
    Dim sImageName As String
    Dim sNodeText As String
    Dim sRootNode As String

End Class
