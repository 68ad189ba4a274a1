' Builds an HTML measurement sheet and writes it to the path in gsMeasChartHTML. The sheet is
' either filled from udtMeas and udtGlobal or left blank, with underlined spaces for each value.
' Both subs share the module-level buffer, label and value fields. Each sub empties the buffer,
' then appends a head, a heading, a run of label and value rows, a footer and the document end
' through helper routines, and finally writes the file. Nothing is written when the path is empty,
' and exceptions go to GeneralError.
Imports cyneRia.modStructures
Imports cyneRia.modEnumerations
Imports cyneRia.modConstants
Imports cyneRia.modGlobals
Imports cyneRia.modHTML
Imports cyneRia.modHelpHTML
Imports cyneRia.modErrorCodes
Imports cyneRia.modPhotos
Imports System.IO

Module modPrintMeasures

    ''' <summary>
    ''' Holds the whole page. It is reset at the start of each print sub so output from an earlier
    ''' run is not carried over.
    ''' </summary>
    Private sBodyText As String
    Private sLabel As String
    Private sData As String
    ''' <summary>
    ''' Relative stylesheet path passed to the head builder for both sheets.
    ''' </summary>
    Private ReadOnly sCssFile As String = "css\clients.css"


    Friend Sub PrintMeasurementsHTML()

        ' Compared with SeatedFigure below, so the seated row appears only when the figure is
        ' marked seated.
        Dim bIs As Boolean = True

        Try

            sBodyText = ""

            'Create the basics
            InsertHTMLHeadHTML("", sCssFile, sBodyText)
            InsertTableHeadingHTML("Body Measurements: " & udtMeas.ChartName, gsBlueDivider, "2", sBodyText)

            sLabel = "Program:"
            sData = "zalvaNia"
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Units:"

            Select Case udtGlobal.iUnits
                Case eUNITS.CENTIMETERS
                    sData = "Centimeters"
                Case eUNITS.INCHES
                    sData = "Inches"
            End Select

            InsertTextWithLabel(sLabel, sData, sBodyText)

            Select Case udtMeas.SeatedFigure
                Case bIs
                    sLabel = "Seated Figure:"
                    sData = "Yes"
                    InsertTextWithLabel(sLabel, sData, sBodyText)
            End Select



            'Measurements
            InsertHelpImageDivider(sBodyText)

            sLabel = "Chest Circumference:"
            ' Each stored value is multiplied by udtGlobal.dUnits and rounded to
            ' udtGlobal.RoundUnits decimals. Math.Round rounds halves to even by default, so 36.25
            ' with a factor of 1 and one decimal prints as 36.2. The text uses the current
            ' culture's number format.
            sData = Math.Round(udtMeas.ChestCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString.ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Center Back Length:"
            sData = Math.Round(udtMeas.Cb * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString.ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Back Shoulder Width:"
            sData = Math.Round(udtMeas.BWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString.ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Neck Circumference:"
            sData = Math.Round(udtMeas.NeckCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString.ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Bicep Circumference:"
            sData = Math.Round(udtMeas.Bicep * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString.ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Waist Circumference:"
            sData = Math.Round(udtMeas.WaistCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString.ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Hip Circumference:"
            sData = Math.Round(udtMeas.HipCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString.ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Crotch Length:"
            sData = Math.Round(udtMeas.CrotchLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString.ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Height:"
            sData = Math.Round(udtMeas.Height * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString.ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)

            ' Bra cup size is printed as stored, and only for the women's body type.
            If udtGlobal.BodyType = eBODY_TYPE.WOMEN Then
                sLabel = "Bra Cup Size:"
                sData = udtMeas.BraCupSize
                InsertTextWithLabel(sLabel, sData, sBodyText)
            End If

            ' Whether the notes section appears depends on the text box contents, while the text
            ' printed comes from udtMeas.Notes.
            If modContralArrays.rtfNotes.Text <> "" Then
                sLabel = "Notes:"
                sData = udtMeas.Notes
                InsertLabel(sLabel, sBodyText)
                InsertTextNotes(sData, sBodyText)
            End If

            ' Pictures are appended when at least one of the three photo paths is set.
            If udtMeas.Photo1 <> "" Or udtMeas.Photo2 <> "" Or udtMeas.Photo3 <> "" Then LoadMeasPics(sBodyText)


            InsertHelpFooterHTML(sBodyText)
            EndHTMLDoc(sBodyText)


            If gsMeasChartHTML <> "" Then

                ' False opens the file for overwrite, so each print replaces the previous sheet.
                Using sw As StreamWriter = New StreamWriter(gsMeasChartHTML, False)
                    sw.WriteLine(sBodyText)
                End Using

            End If

        Catch ex As Exception
            Dim sErrorModule As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sErrorModule, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the same layout with no chart name and every value replaced by an underscore line, to
    ''' be filled in by hand. The seated, notes and photo sections are left out, while the bra size
    ''' row still depends on udtGlobal.BodyType.
    ''' </summary>
    Friend Sub PrintBlankMeasurementChartHTML()

        Try

            sBodyText = ""

            'Create the basics
            InsertHTMLHeadHTML("", sCssFile, sBodyText)
            InsertTableHeadingHTML("Body Measurements: ", gsBlueDivider, "2", sBodyText)

            sLabel = "Program:"
            sData = "zalvaNia"
            InsertTextWithLabel(sLabel, sData, sBodyText)

            'Blank fields
            sData = "_________"

            ' The single placeholder set above is reused for every row, since sData is not changed
            ' again in this sub.
            sLabel = "Units:"
            InsertTextWithLabel(sLabel, sData, sBodyText)

            'Measurements
            InsertHelpImageDivider(sBodyText)

            sLabel = "Chest Circumference:"
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Center Back Length:"
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Back Shoulder Width:"
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Neck Circumference:"
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Bicep Circumference:"
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Waist Circumference:"
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Hip Circumference:"
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Crotch Length:"
            InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Height:"
            InsertTextWithLabel(sLabel, sData, sBodyText)

            If udtGlobal.BodyType = eBODY_TYPE.WOMEN Then
                sLabel = "Bra Cup Size:"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            End If

            InsertHelpFooterHTML(sBodyText)
            EndHTMLDoc(sBodyText)


            ' An empty output path skips writing, so the built text is discarded.
            If gsMeasChartHTML <> "" Then

                Using sw As StreamWriter = New StreamWriter(gsMeasChartHTML, False)
                    sw.WriteLine(sBodyText)
                End Using

            End If

        Catch ex As Exception
            Dim sErrorModule As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sErrorModule, ex)
        End Try

    End Sub

End Module
