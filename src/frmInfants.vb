' Designer-generated partial declaration of a DevExpress XtraForm, declaring its controls
' WithEvents alongside a loading flag and string fields that the rest of the class uses.
Imports CADEngine.NET
Imports System.Data.SqlServerCe
Imports PLUSManaged

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInfants
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents means any method with a Handles clause naming one of these fields
    ''' is attached automatically whenever a control is assigned to it.
    ''' </summary>
    Friend WithEvents seFArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtChartName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents btnBArmReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFArmReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBNeckReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFNeckReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents webSummary As WebBrowser
    Friend WithEvents webDefaults As WebBrowser

    ''' <summary>
    ''' A Boolean field defaults to False, so the form starts out not loading until code sets this
    ''' flag.
    ''' </summary>
    Private bIsLoading As Boolean
    ''' <summary>
    ''' All four strings are declared in one statement and start as Nothing.
    ''' </summary>
    Private sImagePath, sImageName, sNodeText, sRootNode As String
End Class
