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

        ''' <summary>
        ''' Typed as a Control here, and only its Text is printed or exported, as plain lines;
        ''' DevExpress prints the component as it is rendered, a grid with its cells for example.
        ''' </summary>
        Public Property Component As Control
        Public Property PrintingSystemBase As PrintingSystem
        ''' <summary>Page margins in hundredths of an inch.</summary>
        Public Property Margins As New Margins(100, 100, 100, 100)
        ''' <summary>The footer printed on every page; Nothing for none.</summary>
        Public Property PageHeaderFooter As PageHeaderFooter

        ''' <summary>
        ''' Joins the non-empty footer parts into one left-aligned line with five spaces between
        ''' them, and the header is never used; DevExpress places the footer parts in left, center
        ''' and right columns.
        ''' </summary>
        Private ReadOnly Property FooterText As String
            Get
                If PageHeaderFooter Is Nothing OrElse PageHeaderFooter.Footer Is Nothing Then Return ""
                Return String.Join("     ", PageHeaderFooter.Footer.Content.Where(Function(s) s <> ""))
            End Get
        End Property

        ''' <summary>
        ''' Writes only the control's text in 10 point Helvetica, with each character above code 255
        ''' shown as "?", and ignores Margins and the control's font; the DevExpress export keeps
        ''' the document's layout and fonts.
        ''' </summary>
        Public Sub ExportToPdf(sFile As String)
            DocumentExport.WritePdf(sFile, Component.Text, FooterText)
        End Sub

        ''' <summary>The pages are laid out when they are printed.</summary>
        Public Sub CreateDocument()
        End Sub

        ''' <summary>Shows the pages in a print preview, from which the user prints them.</summary>
        Public Sub ShowPreviewDialog()
            Using pdText = DocumentExport.TextDocument(Component.Text, Component.Font, Margins, FooterText)
                ' The WinForms PrintPreviewDialog is shown here instead of the DevExpress preview
                ' window, so its export and page setup tools are not offered.
                Using ppdText As New PrintPreviewDialog With {.Document = pdText}
                    ppdText.ShowDialog()
                End Using
            End Using
        End Sub

        ''' <summary>Asks for the printer, then prints the pages.</summary>
        Public Sub PrintDlg()
            Using pdText = DocumentExport.TextDocument(Component.Text, Component.Font, Margins, FooterText)
                Using dlgPrint As New PrintDialog With {.Document = pdText}
                    If dlgPrint.ShowDialog() = DialogResult.OK Then pdText.Print()
                End Using
            End Using
        End Sub

        Public Sub Print()
            Using pdText = DocumentExport.TextDocument(Component.Text, Component.Font, Margins, FooterText)
                pdText.Print()
            End Using
        End Sub
    End Class

    ''' <summary>A page header and footer; "[Page #]" and "[Pages #]" in their text give the page number and count.</summary>
    Public Class PageHeaderFooter
        Public Sub New(header As PageHeaderArea, footer As PageFooterArea)
            Me.Header = header
            Me.Footer = footer
        End Sub
        Public ReadOnly Property Header As PageHeaderArea
        Public ReadOnly Property Footer As PageFooterArea
    End Class

    Public Class PageHeaderArea
        Public ReadOnly Property Content As New List(Of String)
    End Class

    Public Class PageFooterArea
        ''' <summary>
        ''' The font and lineAlignment arguments are ignored in this stub; the footer is always
        ''' drawn in the text font of the printout, or in 9 point Helvetica in the PDF.
        ''' </summary>
        Public Sub New(content As String(), font As Font, lineAlignment As BrickAlignment)
            Me.Content.AddRange(content)
        End Sub
        Public ReadOnly Property Content As New List(Of String)
    End Class

    Public Enum BrickAlignment
        None
        Near
        Center
        Far
    End Enum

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
        Friend Sub WritePdf(sFile As String, sText As String, Optional sFooter As String = "")
            Const iLinesPerPage As Integer = 56
            Dim lstLines = WrapLines(sText, 95)
            Dim iPages = Math.Max(1, (lstLines.Count + iLinesPerPage - 1) \ iLinesPerPage)
            Dim lstObjects As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>", "",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"}
            Dim lstKids As New List(Of String)
            For iFirst = 0 To lstLines.Count - 1 Step iLinesPerPage
                Dim sbPage As New StringBuilder("BT /F1 10 Tf 12 TL 54 750 Td" & vbLf)
                For Each sLine In lstLines.Skip(iFirst).Take(iLinesPerPage)
                    Dim sShown = New String(sLine.Select(Function(c) If(AscW(c) < 256, c, "?"c)).ToArray())
                    sbPage.Append("(").Append(sShown.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")).Append(") '" & vbLf)
                Next
                If sFooter <> "" Then
                    sbPage.Append("ET BT /F1 9 Tf 54 36 Td (").Append(PageText(sFooter, lstKids.Count + 1, iPages).Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")).Append(") Tj" & vbLf)
                End If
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

        ''' <summary>The footer with its page number and page count filled in.</summary>
        Friend Function PageText(sFooter As String, iPage As Integer, iPages As Integer) As String
            Return sFooter.Replace("[Page #]", CStr(iPage)).Replace("[Pages #]", CStr(iPages))
        End Function

        ''' <summary>
        ''' The text, page by page within the margins, with the footer at the foot of each page. The
        ''' pages are laid out before printing so that the footer can give their count.
        ''' </summary>
        Friend Function TextDocument(sText As String, fntText As Font, mgPage As Margins, sFooter As String) As PrintDocument
            Dim sLines = sText.Replace(vbCrLf, vbLf).Split(CChar(vbLf))
            Dim pdText As New PrintDocument
            pdText.DefaultPageSettings.Margins = mgPage
            Dim lstFirst As New List(Of Integer)
            Dim iPage As Integer = 0
            Dim LayOut = Function(g As Graphics, rcBounds As Rectangle, iFrom As Integer) As Integer
                             Dim sngTop As Single = rcBounds.Top
                             Dim iLine = iFrom
                             Do While iLine < sLines.Length
                                 Dim szLine = g.MeasureString(sLines(iLine), fntText, rcBounds.Width)
                                 If sngTop + szLine.Height > rcBounds.Bottom AndAlso sngTop > rcBounds.Top Then Exit Do
                                 sngTop += szLine.Height
                                 iLine += 1
                             Loop
                             Return iLine
                         End Function
            AddHandler pdText.BeginPrint,
                Sub()
                    lstFirst.Clear()
                    iPage = 0
                    Using bmMeasure As New Bitmap(1, 1)
                        Using g = Graphics.FromImage(bmMeasure)
                            g.PageUnit = GraphicsUnit.Document
                            g.PageScale = 3
                            Dim psPage = pdText.DefaultPageSettings
                            Dim rcBounds As New Rectangle(mgPage.Left, mgPage.Top, psPage.Bounds.Width - mgPage.Left - mgPage.Right,
                                                          psPage.Bounds.Height - mgPage.Top - mgPage.Bottom)
                            Dim iLine = 0
                            Do
                                lstFirst.Add(iLine)
                                iLine = LayOut(g, rcBounds, iLine)
                            Loop While iLine < sLines.Length
                        End Using
                    End Using
                End Sub
            AddHandler pdText.PrintPage,
                Sub(sender As Object, e As PrintPageEventArgs)
                    Dim iLast = If(iPage + 1 < lstFirst.Count, lstFirst(iPage + 1), sLines.Length)
                    Dim sngTop As Single = e.MarginBounds.Top
                    For iLine = lstFirst(iPage) To iLast - 1
                        Dim szLine = e.Graphics.MeasureString(sLines(iLine), fntText, e.MarginBounds.Width)
                        e.Graphics.DrawString(sLines(iLine), fntText, Brushes.Black,
                                              New RectangleF(e.MarginBounds.Left, sngTop, e.MarginBounds.Width, szLine.Height))
                        sngTop += szLine.Height
                    Next
                    If sFooter <> "" Then
                        e.Graphics.DrawString(PageText(sFooter, iPage + 1, lstFirst.Count), fntText, Brushes.Black,
                                              e.MarginBounds.Left, e.MarginBounds.Bottom + 10)
                    End If
                    iPage += 1
                    e.HasMorePages = iPage < lstFirst.Count
                End Sub
            Return pdText
        End Function

    End Module

End Namespace
