Imports System.IO

Partial Module modHelp

    Private sImagePath As String
    ''' <summary>
    ''' Column span for the help table heading.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    Private ReadOnly sCSSFile As String = "css\help.css"

    ''' <summary>
    ''' The steps run in document order: head, logo, table start, topic, table end, footer, closing
    ''' tags. Each call replaces the whole help file with the new page.
    ''' </summary>
    Friend Sub GenerateHelpHTML(ByVal sModule As String, ByVal sHelpItem As String)

        'Generates the Help HTML page, depending on the item requested

        'Start with an empty string variable for the body text
        sBodyText = String.Empty

        'Add the html header text, using help-specific Css    
        InsertHTMLHeadHTML("zalvaNia Help", sCSSFile, sBodyText)

        'Add the logo image - at the top of the page
        PlaceLogoImageHTML(sBodyText)

        'Start the blue-highlighted table containing the help text
        InsertTableHeadingHTML("zalvaNia Help", gsBlueDivider, sColSpan, sBodyText)

        'Now, how many types of help do we need to cater for?
        'If measures, then need to point the user in the right direction
        Select Case sModule
            Case "Measures"

                'Measures help

                'Get the requested help item
                GetMeasuresHelpItem(sHelpItem, sBodyText)

            Case "PRN"

                'Print and rendering help

                'Get the requested help item
                GetPrintHelpItem(sHelpItem, sBodyText)

            Case "YC"

                'Yield calculations help

                'Get the requested help item
                GetYCHelpItem(sHelpItem, sBodyText)

            Case "SFS"

                'Copy spec from pattern help

                'Get the requested help item
                GetSFSHelpItem(sHelpItem, sBodyText)

            ' Any other module name, including an empty one, falls back to the general index help.
            Case Else

                'General index help

                'Get the requested help item
                GetIndexHelpItem(sHelpItem, sBodyText)

        End Select

        'Now close the table etc.      
        EndHTMLTableHTML(sBodyText)

        'Insert the footer info
        InsertHelpFooterHTML(sBodyText)

        'Close the HTML tags at the end of the file
        EndHTMLDoc(sBodyText)

        'Create the new file overwriting a previous version if it exists
        Using objWriter As New System.IO.StreamWriter(gsHelpHTML, False)

            'Write the html to the file
            objWriter.WriteLine(sBodyText)

        End Using

    End Sub

End Module
