Imports System.ComponentModel
Imports CADEngine.net
Imports System.Math
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.XtraRichEdit.Model
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit.Commands.Internal
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTops
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnFArmReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl91 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl92 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seBArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFArmUpDown As DevExpress.XtraEditors.SpinEdit
    ''' <summary>
    ''' A BarStaticItem only displays text and takes no user input.
    ''' </summary>
    Friend WithEvents txtChartName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents webSummary As WebBrowser
    Friend WithEvents webDefaults As WebBrowser

    ''' <summary>
    ''' Class-level Dim fields are Private to this class, though every partial file of frmTops can
    ''' see them, unlike the Friend controls above. bIsLoading is False when the form is
    ''' constructed. The string fields are Nothing until code assigns them.
    ''' </summary>
    Dim bIsLoading As Boolean
    Dim sImagePath As String
    Dim sImageName As String
    Dim sNodeText As String
    Dim sRootNode As String
End Class
