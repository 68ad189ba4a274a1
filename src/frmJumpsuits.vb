' Declares the controls and private fields of frmJumpsuits, a DevExpress XtraForm split into
' partial class declarations so that its layout and its behaviour can live apart. Three group
' panels follow one pattern: a scrollable area holding four SpinEdit fields, two reset buttons and
' four labels. All controls are declared WithEvents, so handlers can bind to them through Handles
' clauses. The form-level fields hold loading, message, image and node text state for the other
' members of the class.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports CADEngine.NET

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' There is one BarDockControl per edge. A DevExpress bar manager uses these as the docking
    ''' areas for bars placed around the form's client area.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' The GroupControl wraps an XtraScrollableControl, so the spin edits and buttons scroll when
    ''' the group is smaller than its content. This group alone also holds a CheckEdit.
    ''' </summary>
    Friend WithEvents grpCrotchShape As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkSfBoxPleat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraScrollableControl6 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents seBPantLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFPantLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnBPantReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFPantReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seBPantUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFPantUpDown As DevExpress.XtraEditors.SpinEdit
    ''' <summary>
    ''' The neck group repeats the crotch group's layout, with the same LeftRight and UpDown
    ''' SpinEdit pairs and reset buttons.
    ''' </summary>
    Friend WithEvents grpNeckShape As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl7 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents seBNeckLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFNeckLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl94 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnBNeckReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFNeckReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl108 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl123 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl124 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seBNeckUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFNeckUpDown As DevExpress.XtraEditors.SpinEdit
    ''' <summary>
    ''' The arm group repeats the same layout again, so changes to one group's handling usually
    ''' apply to all three.
    ''' </summary>
    Friend WithEvents grpArmShape As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl48 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents seBArmLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFArmLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl88 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnBArmReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFArmReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl91 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl92 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seBArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    'Form level variables
    Dim bIsLoading As Boolean
    ''' <summary>
    ''' A class-level Dim declares a Private field. These strings start as Nothing and bIsLoading
    ''' starts as False until code assigns them.
    ''' </summary>
    Dim sMsg As String
    Dim sImagePath As String
    Dim sImageName As String
    Dim sNodeText As String
    Dim sRootNode As String

End Class
