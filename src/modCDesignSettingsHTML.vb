' Builds a style summary page as HTML in the shared sBodyText and writes it to disk. The buffer is
' cleared, then filled in page order: the head and heading, rows for chart, program and units,
' garment-specific sections, seams and measurements, description and notes, and pictures. The
' footer and document end come last. Only then is the finished text written to a file chosen by
' giPrintSaveFlag.
Option Explicit On

Module modCDesignSettingsHTML
    ' The page is built in modWDesignSettingsHTML's sBodyText, where the women's sections called
    ' here append their rows too.
    Private sLabel As String
    Private sData As String

    Private ReadOnly sCssFile As String = "css\summary.css"

    Public Sub HTMLDesignSettingsChildren()
        ' Clearing first means the page holds nothing from an earlier summary.
        sBodyText = ""
        InsertHTMLHeadHTML("", sCssFile, sBodyText)
        InsertTableHeadingHTML("Style Summary: " & udtStyle.StyleName, gsBlueDivider, "2", sBodyText)
        sLabel = "Chart:"
        sData = udtMeas.ChartName
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Program:"
        sData = "zalvaNia"
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Units:"
        ' Only unit codes 0 and 1 are mapped to a name.
        Select Case udtGlobal.iUnits
            Case 0
                sData = "Inches"
            Case 1
                sData = "Centimeters"
        End Select
        InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Each garment type adds its own sections. Optional sections appear only when their style
        ' setting is above zero. Types with no case here go straight to seams and ease.
        Select Case giGarmentType
            Case 2, 3, 4, 7
                DressDesignSettingsHTML()
                If udtStyle.SleeveStyle > 0 Then SleeveDesignSettingsHTML()
                If udtStyle.CollarStyle > 0 Then CollarDesignSettingsHTML()
                If udtStyle.UPocket > 0 Or udtStyle.LPocket > 0 Then PocketDesignSettingsHTML()
                If udtStyle.HemlineTreatment > 0 Then HemlineTreatmentSettingsHTML()
            Case 6
                PantsDesignSettingsHTML()
                ' Unlike dresses, pants always get the pocket section, whatever the pocket
                ' settings.
                PocketDesignSettingsHTML()
                If udtStyle.PantsHemline > 0 Then PantsHemlineSettingsHTML()
            Case 8
                SkirtDesignSettingsHTML()
                PocketDesignSettingsHTML()
                If udtStyle.HemlineTreatment > 0 Then HemlineTreatmentSettingsHTML()
            Case 11
                SwimwearDesignSettingsHTML()
        End Select

        SeamsAndEaseHTML()
        PrintSummaryMeasurementsHTML()
        Select Case giGarmentType
            ' The swimwear spec sheet comes after the measurements, not with the other swimwear
            ' settings.
            Case 11 : SwimwearSpecSheetHTML(sBodyText)
        End Select

        If udtStyle.Description <> "" Or udtStyle.Notes <> "" Then
            If udtStyle.Description <> "" Then
                sLabel = "Style Description:"
                sData = udtStyle.Description
                InsertLabel(sLabel, sBodyText)
                InsertTextNotes(sData, sBodyText)
            End If
            If udtStyle.Notes <> "" Then
                sLabel = "Notes:"
                sData = udtStyle.Notes
                InsertLabel(sLabel, sBodyText)
                InsertTextNotes(sData, sBodyText)
            End If
        End If

        LoadStylePics(sBodyText)
        Select Case gsFormFlag
            ' Technical drawings are added only when the summary is printed or saved.
            Case "frmPrint", "frmSave" : LoadTechDrawings(sBodyText)
        End Select
        If udtMeas.Photo1 <> "" Or udtMeas.Photo2 <> "" Or udtMeas.Photo3 <> "" Then LoadMeasPics(sBodyText)

        ' The table is closed before the footer so the footer falls outside it.
        sBodyText &= "</table>" & vbCrLf

        '**************************************************************************************************
        'close html file
        InsertHelpFooterHTML(sBodyText)
        EndHTMLDoc(sBodyText)

        'save summary to file
        Select Case giPrintSaveFlag
            ' Codes 3 and 4 save to a file named after the style. Any other code overwrites the
            ' single shared Summary.html.
            Case 3, 4
                Using outfile As New System.IO.StreamWriter(gsSystemPath & "\Summaries\" & udtStyle.StyleName & ".html", False)
                    outfile.WriteLine(sBodyText)
                End Using
            Case Else
                Using outfile As New System.IO.StreamWriter(gsSystemPath & "\Contents\HTML\Summary.html", False)
                    outfile.WriteLine(sBodyText)
                End Using
        End Select


    End Sub
End Module
