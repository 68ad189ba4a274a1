Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit

''' <summary>
''' Loads a summary, guide sheet or measurement chart page into the shared rich edit control and
''' prints it. All four work on rtfEdit and ctrlPrintLink in modContralArrays, so the screen's loader
''' must have run first; the link's component is that same control.
''' </summary>
Module modRTF

    Friend Sub RTFLoadDocument(ByVal sFile As String)
        Try
            rtfEdit.LoadDocument(sFile, DocumentFormat.Html)
        Catch excep As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, excep)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the page margins of the printed document: half an inch on each side.
    ''' </summary>
    Friend Sub SetRTFPageStyle()
        Try
            ctrlPrintLink.Margins = New System.Drawing.Printing.Margins(50, 50, 50, 50)
        Catch excep As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, excep)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the footer of every page: the title, then "Page n of m" when bPageNumbers is set.
    ''' </summary>
    Friend Sub RTFAddPaginationFooter(ByVal sTitle As String, ByVal bPageNumbers As Boolean)
        Try
            Dim sPages As String = If(bPageNumbers, "Page [Page #] of [Pages #]", "")
            ctrlPrintLink.PageHeaderFooter = New PageHeaderFooter(Nothing,
                New PageFooterArea(New String() {sTitle, sPages}, rtfEdit.Font, BrickAlignment.Near))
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
