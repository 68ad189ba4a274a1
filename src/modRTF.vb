Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

''' <summary>
''' Loads a summary, guide sheet or measurement chart page into the shared rich edit control and
''' prints it. All four work on rtfEdit and ctrlPrintLink in modContralArrays, so the screen's loader
''' must have run first; the link's component is that same control.
''' </summary>
Module modRTF

    ''' <summary>
    ''' Page margins in document units (1/300 inch): half an inch on each side.
    ''' </summary>
    Private Const dMargin As Single = 150

    Friend Sub RTFLoadDocument(ByVal sFile As String)
        Try
            rtfEdit.LoadDocument(sFile, DocumentFormat.Html)
        Catch excep As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, excep)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the page margins of the loaded document; call it after RTFLoadDocument, which replaces
    ''' the document.
    ''' </summary>
    Friend Sub SetRTFPageStyle()
        Try
            With rtfEdit.Document.Sections(0).Margins
                .Left = dMargin
                .Right = dMargin
                .Top = dMargin
                .Bottom = dMargin
            End With
        Catch excep As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, excep)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the footer of every page: the title, then "Page n of m" when bPageNumbers is set.
    ''' </summary>
    Friend Sub RTFAddPaginationFooter(ByVal sTitle As String, ByVal bPageNumbers As Boolean)
        Dim oSection As Section
        Dim oFooter As SubDocument

        Try
            oSection = rtfEdit.Document.Sections(0)
            oFooter = oSection.BeginUpdateFooter()
            If sTitle <> "" Then oFooter.AppendText(sTitle & "     ")
            If bPageNumbers = True Then
                oFooter.AppendText("Page ")
                oFooter.Fields.Create(oFooter.Range.End, "PAGE")
                oFooter.AppendText(" of ")
                oFooter.Fields.Create(oFooter.Range.End, "NUMPAGES")
                oFooter.Fields.Update()
            End If
            oSection.EndUpdateFooter(oFooter)
        Catch excep As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, excep)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the loaded document through the screen's print link, with the printer dialog first
    ''' when bShowPrintDialog is set.
    ''' </summary>
    Friend Sub PrintRTFDocument(ByVal bShowPrintDialog As Boolean)
        Try
            ctrlPrintLink.CreateDocument()
            If bShowPrintDialog = True Then
                ctrlPrintLink.PrintDlg()
            Else
                ctrlPrintLink.Print()
            End If
        Catch excep As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, excep)
        End Try
    End Sub

End Module
