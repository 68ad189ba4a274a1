' Stand-in for DevExpress.XtraPrinting (DevExpress WinForms printing system): a printable link
' prints the text of its control through System.Drawing.Printing (with a print preview) and exports
' it as a plain PDF file. DocumentExport also writes the Word (.docx) files of the rich text editor.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Security
Imports System.Text
Imports System.Text.RegularExpressions

Namespace DevExpress.XtraPrinting

    Public Class PrintingSystem
        Inherits System.ComponentModel.Component
        Implements ISupportInitialize

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Links As New List(Of Object)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Prints or exports the text of the control named by Component.</summary>
    Public Class PrintableComponentLink
        Inherits System.ComponentModel.Component

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Component As Control
        Public Property PrintingSystemBase As PrintingSystem

        Public Sub ExportToPdf(sFile As String)
            DocumentExport.WritePdf(sFile, Component.Text)
        End Sub

        ''' <summary>Shows the pages in a print preview, from which the user prints them.</summary>
        Public Sub ShowPreviewDialog()
            DocumentExport.PreviewText(Component.Text, Component.Font)
        End Sub
    End Class

    Friend Module DocumentExport

        ''' <summary>The text of an HTML page: a line for each paragraph, row or list item, a tab between cells.</summary>
        Friend Function HtmlToText(sHtml As String) As String
            Const roText As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
            Dim sText = Regex.Replace(sHtml, "<(head|style|script)\b.*?</\1\s*>", "", roText)
            sText = Regex.Replace(sText, "\s+", " ")
            sText = Regex.Replace(sText, "<br\s*/?>|</(p|div|tr|table|li|h[1-6])\s*>", vbLf, roText)
            sText = Regex.Replace(sText, "</t[dh]\s*>", vbTab, roText)
            sText = Regex.Replace(sText, "<li\b[^>]*>", "- ", roText)
            sText = WebUtility.HtmlDecode(Regex.Replace(sText, "<[^>]*>", ""))
            sText = Regex.Replace(sText, "[ \t]*\n[ \t]*", vbLf)
            Return Regex.Replace(sText, "\n{3,}", vbLf & vbLf).Trim()
        End Function

        ''' <summary>The lines of the text, broken at spaces to at most iWidth characters.</summary>
        Private Function WrapLines(sText As String, iWidth As Integer) As List(Of String)
            Dim lstLines As New List(Of String)
            For Each sLine In sText.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Replace(vbTab, "    ").Split(CChar(vbLf))
                Do While sLine.Length > iWidth
                    Dim iBreak = sLine.LastIndexOf(" "c, iWidth)
                    If iBreak <= 0 Then iBreak = iWidth
                    lstLines.Add(sLine.Substring(0, iBreak))
                    sLine = sLine.Substring(iBreak).TrimStart()
                Loop
                lstLines.Add(sLine)
            Next
            Return lstLines
        End Function

        ''' <summary>Writes the text as a PDF of Letter pages in 10 point Helvetica.</summary>
        Friend Sub WritePdf(sFile As String, sText As String)
            Const iLinesPerPage As Integer = 56
            Dim lstLines = WrapLines(sText, 95)
            Dim lstObjects As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>", "",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"}
            Dim lstKids As New List(Of String)
            For iFirst = 0 To lstLines.Count - 1 Step iLinesPerPage
                Dim sbPage As New StringBuilder("BT /F1 10 Tf 12 TL 54 750 Td" & vbLf)
                For Each sLine In lstLines.Skip(iFirst).Take(iLinesPerPage)
                    Dim sShown = New String(sLine.Select(Function(c) If(AscW(c) < 256, c, "?"c)).ToArray())
                    sbPage.Append("(").Append(sShown.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")).Append(") '" & vbLf)
                Next
                sbPage.Append("ET")
                lstKids.Add(CStr(lstObjects.Count + 1) & " 0 R")
                lstObjects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Resources << /Font << /F1 3 0 R >> >> /Contents " &
                               CStr(lstObjects.Count + 2) & " 0 R >>")
                lstObjects.Add("<< /Length " & CStr(sbPage.Length) & " >>" & vbLf & "stream" & vbLf & sbPage.ToString & vbLf & "endstream")
            Next
            lstObjects(1) = "<< /Type /Pages /Kids [" & String.Join(" ", lstKids) & "] /Count " & CStr(lstKids.Count) & " >>"

            Dim sbPdf As New StringBuilder("%PDF-1.4" & vbLf)
            Dim lstOffsets As New List(Of Integer)
            For iObject = 0 To lstObjects.Count - 1
                lstOffsets.Add(sbPdf.Length)
                sbPdf.Append(CStr(iObject + 1) & " 0 obj" & vbLf & lstObjects(iObject) & vbLf & "endobj" & vbLf)
            Next
            Dim iXref = sbPdf.Length
            sbPdf.Append("xref" & vbLf & "0 " & CStr(lstObjects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each iOffset In lstOffsets
                sbPdf.Append(iOffset.ToString("D10") & " 00000 n " & vbLf)
            Next
            sbPdf.Append("trailer" & vbLf & "<< /Size " & CStr(lstObjects.Count + 1) & " /Root 1 0 R >>" & vbLf &
                         "startxref" & vbLf & CStr(iXref) & vbLf & "%%EOF" & vbLf)
            File.WriteAllBytes(sFile, Encoding.GetEncoding("iso-8859-1").GetBytes(sbPdf.ToString))
        End Sub

        ''' <summary>Writes the text as a Word document, a paragraph for each line.</summary>
        Friend Sub WriteDocx(sFile As String, sText As String)
            Const sXml As String = "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>"
            Dim sbBody As New StringBuilder
            For Each sLine In sText.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(CChar(vbLf))
                sbBody.Append("<w:p><w:r><w:t xml:space=""preserve"">" &
                              SecurityElement.Escape(sLine).Replace(vbTab, "</w:t><w:tab/><w:t xml:space=""preserve"">") &
                              "</w:t></w:r></w:p>")
            Next
            Using zaDocx As New ZipArchive(File.Create(sFile), ZipArchiveMode.Create)
                For Each kvPart In New Dictionary(Of String, String) From {
                    {"[Content_Types].xml", sXml & "<Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types"">" &
                        "<Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/>" &
                        "<Default Extension=""xml"" ContentType=""application/xml""/>" &
                        "<Override PartName=""/word/document.xml"" ContentType=""application/vnd.openxmlformats-officedocument.wordprocessingml.document.main+xml""/></Types>"},
                    {"_rels/.rels", sXml & "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships"">" &
                        "<Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""word/document.xml""/></Relationships>"},
                    {"word/document.xml", sXml & "<w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body>" &
                        sbBody.ToString & "</w:body></w:document>"}}
                    Using swPart As New StreamWriter(zaDocx.CreateEntry(kvPart.Key).Open(), New UTF8Encoding(False))
                        swPart.Write(kvPart.Value)
                    End Using
                Next
            End Using
        End Sub

        ''' <summary>Shows the text, page by page within the margins, in a print preview that prints it.</summary>
        Friend Sub PreviewText(sText As String, fntText As Font)
            Dim sLines = sText.Replace(vbCrLf, vbLf).Split(CChar(vbLf))
            Dim iNext As Integer = 0
            Using pdText As New PrintDocument
                AddHandler pdText.BeginPrint, Sub() iNext = 0
                AddHandler pdText.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim sngTop As Single = e.MarginBounds.Top
                        Do While iNext < sLines.Length
                            Dim szLine = e.Graphics.MeasureString(sLines(iNext), fntText, e.MarginBounds.Width)
                            If sngTop + szLine.Height > e.MarginBounds.Bottom AndAlso sngTop > e.MarginBounds.Top Then Exit Do
                            e.Graphics.DrawString(sLines(iNext), fntText, Brushes.Black,
                                                  New RectangleF(e.MarginBounds.Left, sngTop, e.MarginBounds.Width, szLine.Height))
                            sngTop += szLine.Height
                            iNext += 1
                        Loop
                        e.HasMorePages = iNext < sLines.Length
                    End Sub
                Using ppdText As New PrintPreviewDialog With {.Document = pdText}
                    ppdText.ShowDialog()
                End Using
            End Using
        End Sub

    End Module

End Namespace
