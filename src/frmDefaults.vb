Imports DevExpress.XtraEditors
Imports cyneRia.clsUtility
Imports PLUSLib
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils.Menu
Imports cyneRia.clsSessionInfo

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDefaults
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    ''' <summary>
    ''' These are five separate CheckEdit fields numbered 0 to 4. The declarations alone do not make
    ''' them exclusive, so picking one shape does not clear the others through these fields.
    ''' </summary>
    Friend WithEvents optBraShape0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBraShape4 As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Visual Basic starts a Boolean field as False. Any check of this flag reads False until
    ''' something sets it, so the form counts as not loading from the moment it is built.
    ''' </summary>
    Private bIsLoading As Boolean
    ' Messaging Variables
    Private sMsg As String
    ''' <summary>
    ''' This starts at 0 because Visual Basic initializes Integer fields to zero. A read before any
    ''' assignment gets 0, not a response value.
    ''' </summary>
    Private iResponse As Integer
    ''' <summary>
    ''' Holds Defaults.html for Print; it is not placed on the form. The garment screen whose
    ''' browser has this name is disposed before this form opens.
    ''' </summary>
    Friend WithEvents webDefaults As New WebBrowser

End Class
