' Temporary scaffold: empty outside types so that the trial build reaches method bodies.
' Replaced by the real stand-in.
Namespace DevExpress.XtraEditors
    Public Class XtraForm : Inherits System.Windows.Forms.Form : End Class
    Public Class LabelControl : Inherits System.Windows.Forms.Label : End Class
    Public Class ComboBoxEdit : Inherits System.Windows.Forms.ComboBox : End Class
    Public Class GroupControl : Inherits System.Windows.Forms.GroupBox : End Class
    Public Class XtraScrollableControl : Inherits System.Windows.Forms.ScrollableControl : End Class
    Public Class CheckEdit : Inherits System.Windows.Forms.CheckBox : End Class
    Public Class SpinEdit : Inherits System.Windows.Forms.NumericUpDown : End Class
    Public Class PanelControl : Inherits System.Windows.Forms.Panel : End Class
    Public Class SimpleButton : Inherits System.Windows.Forms.Button : End Class
    Public Class ImageListBoxControl : Inherits System.Windows.Forms.ListBox : End Class
    Public Class HyperlinkLabelControl : Inherits System.Windows.Forms.LinkLabel : End Class
End Namespace
Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItem : Inherits System.ComponentModel.Component : End Class
    Public Class RepositoryItemCalcEdit : Inherits RepositoryItem : End Class
    Public Class RepositoryItemButtonEdit : Inherits RepositoryItem : End Class
End Namespace
Namespace DevExpress.XtraEditors.Controls
    Public Class EditorButton : End Class
End Namespace
Namespace DevExpress.XtraBars
    Public Class BarManager : Inherits System.ComponentModel.Component : End Class
    Public Class Bar : End Class
    Public Class BarItem : Inherits System.ComponentModel.Component
        Public Event ItemClick(sender As Object, e As ItemClickEventArgs)
    End Class
    Public Class BarButtonItem : Inherits BarItem : End Class
    Public Class BarStaticItem : Inherits BarItem : End Class
    Public Class BarSubItem : Inherits BarItem : End Class
    Public Class BarEditItem : Inherits BarItem : End Class
    Public Class BarDockControl : Inherits System.Windows.Forms.Control : End Class
    Public Class BarManagerCategory : End Class
    Public Class LinkPersistInfo : End Class
    Public Class ItemClickEventArgs : Inherits EventArgs : End Class
End Namespace
Namespace DevExpress.XtraTab
    Public Class XtraTabControl : Inherits System.Windows.Forms.TabControl
        Public Event SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs)
    End Class
    Public Class XtraTabPage : Inherits System.Windows.Forms.TabPage : End Class
    Public Class TabPageChangedEventArgs : Inherits EventArgs : End Class
End Namespace
Namespace DevExpress.XtraNavBar
    Public Class NavBarControl : Inherits System.Windows.Forms.Control
        Public Event LinkClicked(sender As Object, e As NavBarLinkEventArgs)
    End Class
    Public Class NavBarGroup : End Class
    Public Class NavBarItem : End Class
    Public Class NavBarLinkEventArgs : Inherits EventArgs : End Class
    Public Class NavBarHitInfo : End Class
End Namespace
Namespace DevExpress.XtraPrinting
    Public Class PrintingSystem : Inherits System.ComponentModel.Component : End Class
    Public Class PrintableComponentLink : Inherits System.ComponentModel.Component : End Class
End Namespace
Namespace DevExpress.XtraRichEdit
    Public Class RichEditControl : Inherits System.Windows.Forms.RichTextBox : End Class
    Public Class RichEditDocumentServer : End Class
End Namespace
Namespace DevExpress.XtraRichEdit.API.Native
    Public Class Document : End Class
End Namespace
Namespace DevExpress.Utils
    Public Class ImageCollection : Inherits System.ComponentModel.Component : End Class
    Public Class ImageCollectionStreamer : End Class
End Namespace
Namespace DevExpress.Skins
    Public Class SkinManager : End Class
End Namespace
Namespace DevExpress.UserSkins
    Public Class BonusSkins : End Class
End Namespace
Namespace FocusedTextBox
    Public Class FocusedTextBox : Inherits System.Windows.Forms.TextBox : End Class
End Namespace
