' Stand-in for DevExpress.XtraRichEdit and DevExpress.XtraRichEdit.API.Native (DevExpress WinForms
' rich text editor) on RichTextBox: it loads RTF and text files as they are and HTML files as their
' text, and saves its document as a Word (.docx) file, RTF, text or PDF.
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraRichEdit

    Public Enum DocumentFormat
        PlainText
        Rtf
        Html
        OpenXml
    End Enum

    Public Class RichEditControl
        Inherits RichTextBox

        Public Property MenuManager As Object

        ''' <summary>Loads the file; of an HTML file the text is kept, tags and pictures are left out.</summary>
        Public Sub LoadDocument(sFile As String, dfFormat As DocumentFormat)
            Select Case dfFormat
                Case DocumentFormat.Html
                    Text = DocumentExport.HtmlToText(IO.File.ReadAllText(sFile))
                Case DocumentFormat.Rtf
                    LoadFile(sFile, RichTextBoxStreamType.RichText)
                Case Else
                    LoadFile(sFile, RichTextBoxStreamType.PlainText)
            End Select
        End Sub

        Public Sub SaveDocument(sFile As String, dfFormat As DocumentFormat)
            Select Case dfFormat
                Case DocumentFormat.OpenXml
                    DocumentExport.WriteDocx(sFile, Text)
                Case DocumentFormat.Rtf
                    SaveFile(sFile, RichTextBoxStreamType.RichText)
                Case Else
                    SaveFile(sFile, RichTextBoxStreamType.PlainText)
            End Select
        End Sub

        Public Sub ExportToPdf(sFile As String)
            DocumentExport.WritePdf(sFile, Text)
        End Sub
    End Class

    ''' <summary>A rich text document without a window.</summary>
    Public Class RichEditDocumentServer
        Public ReadOnly Property Document As New API.Native.Document
    End Class

End Namespace

Namespace DevExpress.XtraRichEdit.API.Native

    Public Class Document
    End Class

End Namespace
