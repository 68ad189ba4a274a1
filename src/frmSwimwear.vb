' Declares the designer-held part of the frmSwimwear form, a DevExpress XtraForm: group panels,
' scrollable areas, spin editors, reset buttons and labels for neck and arm positions, plus a bar
' caption item, an image list, two web browsers and four form-level state fields. Every control is
' declared WithEvents, so any method in the class can handle its events through a Handles clause.
Imports System.IO.Path
Imports DevExpress.XtraBars
Imports DevExpress.XtraNavBar
Imports DevExpress.Utils
Imports System.ComponentModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSwimwear
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupControl25 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl49 As DevExpress.XtraEditors.XtraScrollableControl
    ''' <summary>
    ''' Neck and arm settings each come as front and back spin editors for left-right and for
    ''' up-down, with one reset button per front or back side.
    ''' </summary>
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
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl48 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents seBArmLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFArmLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnBArmReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFArmReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl91 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl92 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seBArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seFArmUpDown As DevExpress.XtraEditors.SpinEdit
    ''' <summary>
    ''' A BarStaticItem only shows a caption in a bar, so despite its prefix this item cannot take
    ''' typed input.
    ''' </summary>
    Friend WithEvents txtChartName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents webSummary As System.Windows.Forms.WebBrowser
    Friend WithEvents webDefaults As System.Windows.Forms.WebBrowser

    ''' <summary>
    ''' Class-level Dim makes these Private fields; the Boolean starts False and the Strings start
    ''' as Nothing until assigned.
    ''' </summary>
    Dim bIsLoading As Boolean
    Dim sImagePath As String
    Dim sImageName As String
    Dim sNodeText As String

End Class
