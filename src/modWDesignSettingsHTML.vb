' Builds a women's style summary as one HTML string and writes it to disk. HTMLDesignSettingsWomen
' is the entry point: it resets sBodyText, adds the header rows, picks section writers by
' giGarmentType, then adds ease, body measurements, descriptions, pictures and the footer before
' writing the file. Every section writer shares the module fields sLabel, sData and sBodyText and
' reads the global udtStyle, udtStyleText, udtSetting, udtMeas and udtGlobal records. The writers
' never reset sBodyText, so they only make sense while the entry point is building a page. Lengths
' are multiplied by udtGlobal.dUnits and rounded to udtGlobal.RoundUnits decimals, except "clicks"
' offsets, angles and a few whole-number CInt values.
Option Strict Off
Option Explicit On

Module modWDesignSettingsHTML
    ''' <summary>
    ''' Hem length with its fractions, shared by the skirt and upper-garment sections.
    ''' </summary>
    Private dFinLength As Double
    ''' <summary>The page being built; the men's, children's and infants' summary writers build theirs here too.</summary>
    Friend sBodyText As String
    ''' <summary>
    ''' Scratch label for the next row. Each writer sets it, together with sData, just before each
    ''' InsertTextWithLabel call, so no value needs to survive from one row to the next.
    ''' </summary>
    Private sLabel As String
    Private sData As String
    ''' <summary>
    ''' Relative stylesheet path, used only as the second argument to InsertHTMLHeadHTML when the
    ''' page head is written.
    ''' </summary>
    Private ReadOnly sCssFile As String = "css\summary.css"

    ''' <summary>
    ''' Builds the whole page in a fixed order: head, title rows, garment sections, seams and ease,
    ''' body measurements, spec sheet, description and notes, pictures, closing table tag, footer
    ''' and document end. It then writes the finished string to one file. The order of the calls is
    ''' the order of the rows on the page, so moving a call moves its block.
    ''' </summary>
    Friend Sub HTMLDesignSettingsWomen()

        ' initialize the text string "sBodyText". All text, including HTML tags, will be appended to this variable and inserted by line into the file
        sBodyText = ""

        ' Insert the HTML header statements
        Call InsertHTMLHeadHTML("", sCssFile, sBodyText)

        ' Insert table heading HTML
        Call InsertTableHeadingHTML(("Style Summary: " & udtStyle.StyleName), gsBlueDivider, "3", sBodyText)

        ' Insert the chart name
        sLabel = "Chart:"
        ' The chart name is copied as stored in udtMeas. An empty name still produces a labelled
        ' row.
        sData = udtMeas.ChartName
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Insert the CAD engine
        sLabel = "Program:"
        ' A fixed literal that is printed the same for every style and unit setting.
        sData = "zalvaNia"
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Insert both units
        sLabel = "Units:"
        ' Only iUnits values 0 and 1 set sData here. The same two values drive the seam allowance
        ' branch in SeamsAndEaseHTML.
        Select Case udtGlobal.iUnits
            Case 0
                sData = "Inches"
            Case 1
                sData = "Centimeters"
        End Select
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Select the garment type and complete the top table
        Select Case giGarmentType
            Case 2, 3, 4, 7 'Dress, Dress w/Lining, Weddings, Costumes
                Call DressDesignSettingsHTML()
                ' SleeveDesignSettingsHTML prints its own heading and arm-shape rows even for
                ' sleeve style 1. It lists the sleeve details only when the style is above 1.
                If udtStyle.SleeveStyle > 0 Then SleeveDesignSettingsHTML()
                If udtStyle.CollarStyle > 0 Then CollarDesignSettingsHTML()
                ' Either pocket code being non-zero is enough. Inside, each pocket kind is then
                ' checked again against its "No Pocket" or "No Flap" text.
                If udtStyle.UPocket > 0 Or udtStyle.LPocket > 0 Then PocketDesignSettingsHTML()
                If udtStyle.HemlineTreatment > 0 Then HemlineTreatmentSettingsHTML()
            Case 6 ' Pants
                ' Pants never get sleeve, collar or dress hemline sections. Their hem is described
                ' by PantsHemlineSettingsHTML, which is keyed on the hemline text rather than a
                ' number.
                PantsDesignSettingsHTML()
                If udtStyle.UPocket > 0 Or udtStyle.LPocket > 0 Then PocketDesignSettingsHTML()
                If udtStyle.PantsHemline > 0 Then PantsHemlineSettingsHTML()
            Case 8 ' Skirts
                SkirtDesignSettingsHTML()
                If udtStyle.UPocket > 0 Or udtStyle.LPocket > 0 Then PocketDesignSettingsHTML()
                If udtStyle.HemlineTreatment > 0 Then HemlineTreatmentSettingsHTML()
            Case 11
                ' Swimwear gets no optional sections here. Its extra detail comes only from the
                ' spec sheet added after the measurements.
                SwimwearDesignSettingsHTML()
        End Select

        ' Start the bottom table
        Call SeamsAndEaseHTML()

        ' Print the main settings
        Call PrintSummaryMeasurementsHTML()

        ' Print a spec sheet and guide sheet with the detailed settings
        Select Case giGarmentType 'Select pattern and complete bottom table
            Case 9 'Tops
            Case 11 'Swimwear
                SwimwearSpecSheetHTML(sBodyText)
        End Select

        ' If there is more than one description add a new page
        If udtStyle.Description <> "" Or udtStyle.Notes <> "" Then
            Call InsertImageDivider()
            If udtStyle.Description <> "" Then
                sLabel = "Style Description:"
                sData = udtStyle.Description
                Call InsertLabel(sLabel, sBodyText)
                Call InsertTextNotes(sData, sBodyText)
            End If

            If udtStyle.Notes <> "" Then
                sLabel = "Notes:"
                sData = udtStyle.Notes
                Call InsertLabel(sLabel, sBodyText)
                Call InsertTextNotes(sData, sBodyText)
            End If
        End If

        ' Style pictures are always loaded. Technical drawings are added only when gsFormFlag
        ' exactly matches one of the two form names, since the Select Case compares whole strings.
        Call LoadStylePics(sBodyText)
        Select Case gsFormFlag
            Case "frmPrint", "frmSave"
                Call LoadTechDrawings(sBodyText)
        End Select
        ' Measurement photos are loaded if any one of the three photo paths is non-empty.
        If udtMeas.Photo1 <> "" Or udtMeas.Photo2 <> "" Or udtMeas.Photo3 <> "" Then Call LoadMeasPics(sBodyText)

        ' The closing table tag is appended directly rather than through a helper. It comes after
        ' every section and picture and before the footer, so the footer text follows it in the
        ' string.
        sBodyText = sBodyText & "</table>" & ControlChars.CrLf

        ' Print the footer
        Call InsertHelpFooterHTML(sBodyText)

        ' Nothing is appended after this call. The string is complete when the write below runs.
        Call EndHTMLDoc(sBodyText)


        ' Flags 3 and 4 write a file named after the style into the Summaries folder. Every other
        ' flag overwrites the single Summary.html file. Passing False to StreamWriter truncates
        ' any existing file, WriteLine adds one trailing line break, and Using closes the writer
        ' even if the write throws. A missing folder or a style name that is not a valid file name
        ' makes the constructor throw.
        Select Case giPrintSaveFlag
            Case 3, 4
                Using oFile As New System.IO.StreamWriter(gsSystemPath & "\Summaries\" & udtStyle.StyleName & ".html", False)
                    oFile.WriteLine(sBodyText)
                End Using
            Case Else
                Using oFile As New System.IO.StreamWriter(gsSystemPath & "\Contents\HTML\Summary.html", False)
                    oFile.WriteLine(sBodyText)
                End Using
        End Select

    End Sub

    ''' <summary>
    ''' Writes the dress "Style" block: fixed garment type, style name, then rows gated by numeric
    ''' codes in udtStyle with their display text taken from udtStyleText. It ends with the optional
    ''' skirt block and the upper-garment settings. Style names come in -W and -C pairs, and most
    ''' lists name both spellings.
    ''' </summary>
    Friend Sub DressDesignSettingsHTML()


        ' Style addition. Identify the style
        sLabel = "Style"
        Call InsertTabHeading(sLabel, sBodyText)
        sLabel = "Garment Type:"
        sData = "Dress"
        Call InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Style:"
        sData = udtStyle.StyleName
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' CLOSURE
        ' Peplum style
        Select Case udtStyle.StyleName
            Case "T1104-W", "T1104-C"
                sLabel = "Peplum Style:"
                sData = udtStyleText.PeplumStyle
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Closure
        If udtStyle.UClosure > 0 Then
            sLabel = "Closure:"
            sData = udtStyleText.UClosure
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' FRONT STYLING FEATURES
        ' Front darts
        If udtStyle.FDarts > 0 Then
            sLabel = "Front Darts:"
            sData = udtStyleText.FDarts
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Back darts
        If udtStyle.BDarts > 0 Then
            sLabel = "Back Darts:"
            sData = udtStyleText.BDarts
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Number of front torso darts
        If udtStyle.NumFTorsoDarts > 0 Then
            If udtStyle.FWaistPleats = True Then
                sLabel = "Front Torso Pleats:"
            Else
                sLabel = "Front Torso Darts:"
            End If
            sData = udtStyle.NumFTorsoDarts.ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Number of back torso darts
        If udtStyle.NumBTorsoDarts > 0 Then
            If udtStyle.BWaistPleats = True Then
                sLabel = "Back Torso Pleats:"
            Else
                sLabel = "Back Torso Darts:"
            End If
            sData = udtStyle.NumBTorsoDarts.ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Front styling suboptions
        ' Front waist style
        If udtStyle.FWaistStyle > 1 Then
            sLabel = "Front Waist Style:"
            sData = udtStyleText.FWaistStyle
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Back waist style
        If udtStyle.BWaistStyle > 1 Then
            sLabel = "Back Waist Style:"
            sData = udtStyleText.BWaistStyle
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' BACK STYLING FEATURES
        ' Waist fit
        Select Case udtStyle.StyleName
            Case "D1108-W", "D1108-C"
            Case Else
                sLabel = "Waist Fit:"
                sData = udtStyleText.WaistFit
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Garment length
        Select Case udtStyle.GarmentType
            Case 2
                Select Case udtStyle.StyleName
                    Case "T1102-W", "T1103-W", "T1104-W", "T1108-W", "T1109-W", "J1100-W", "T1102-C", "T1103-C", "T1104-C", "T1108-C", "T1109-C", "J1100-C"
                    Case Else
                        sLabel = "Garment Length:"
                        sData = udtStyleText.SheathLenOption
                        Call InsertTextWithLabel(sLabel, sData, sBodyText)
                End Select
            Case 3, 4, 7
                Select Case udtStyle.StyleName
                    Case "J1100-W", "J1100-C"
                    Case Else
                        sLabel = "Garment Length:"
                        sData = udtStyleText.SkirtLenOption
                        Call InsertTextWithLabel(sLabel, sData, sBodyText)
                End Select
        End Select

        ' Hemline shape.
        Select Case udtStyle.StyleName
            Case "T1108-W", "T1109-W", "D1100-W", "D1108-W", "T1108-C", "T1109-C", "D1100-C", "D1108-C"
            Case "T1102-W", "T1102-C"
                sLabel = "Hemline Shape:"
                sData = "Curved"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Case Else
                sLabel = "Hemline Sweep:"
                sData = udtStyleText.HemlineSweep
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select
        ' Hemline shape (an entry for curved on every style except T1102, which has its fixed row above)
        Select Case udtStyle.StyleName
            Case "T1102-W", "T1102-C"
            Case Else
                sLabel = "Hemline Shape:"
                sData = udtStyleText.HemShape
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Insert box pleats
        If udtStyle.CFBoxPleat = True Then
            sLabel = "Center Front Box Pleat:"
            sData = "Yes"
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtStyle.SideBoxPleat = True Then
            sLabel = "Side Box Pleat:"
            sData = "Yes"
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtStyle.CbBoxPleat = True Then
            sLabel = "Center Back Box Pleat:"
            sData = "Yes"
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtStyle.FKickPleat = True Then
            sLabel = "Front Kick Pleat:"
            sData = "Yes"
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtStyle.BKickPleat = True Then
            sLabel = "Back Kick Pleat:"
            sData = "Yes"
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' SKIRT
        Select Case udtStyle.StyleName
            Case "D1100-W", "D1100-C"
                Call DressSkirtDesignSettingsHTML()
            Case "D1103-W", "D1103-C"
                If udtStyle.ULength <> 0 Then
                    Call DressSkirtDesignSettingsHTML()
                End If
        End Select

        ' UPPER GARMENT
        Call UpperSettingsHTML()

    End Sub

    ''' <summary>
    ''' Writes the dress skirt block. Most branches compare udtStyleText.LStyle with exact strings,
    ''' so a text value spelled differently matches nothing and adds no row. A few branches use
    ''' numeric codes (LClosure, LYoke, udtStyle.LStyle) instead.
    ''' </summary>
    Friend Sub DressSkirtDesignSettingsHTML()

        ' Skirt additions
        sLabel = "Skirt"
        Call InsertTabHeading(sLabel, sBodyText)

        ' Lower garment
        sLabel = "Skirt Style:"
        sData = udtStyleText.LStyle
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' FLOUNCED SKIRT
        If udtStyleText.LStyle = "Flounced" Then
            sLabel = "Flounce Style:"
            sData = udtStyleText.SkirtFlounce
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Skirt wrap shape
        If udtStyle.LClosure = 2 Then
            sLabel = "Skirt Wrap Shape:"
            sData = udtStyleText.SkirtWrapShape
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' YOKED SKIRT
        If udtStyleText.LStyle = "Yoked" Then
            sLabel = "Yoked Skirt Style:"
            sData = udtStyleText.LYoke
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' NUMBER OF GORES
        If udtStyleText.LStyle = "Gored" Or udtStyleText.LStyle = "Straight Gored" Or udtStyleText.LStyle = "Flared Gored" Then
            sLabel = "Number of Gores:"
            sData = udtStyleText.NumGores
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtStyleText.LStyle = "Yoked" Then
            If udtStyleText.LYoke = "Gored" Then
                sLabel = "Number of Gores:"
                sData = udtStyleText.NumGores
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

        ' NUMBER OF TIERS
        If udtStyleText.LStyle = "Tiered" Or udtStyleText.LStyle = "Flounced" Or udtStyleText.LStyle = "Chevron" Then
            sLabel = "Number of Tiers:"
            sData = udtStyleText.NumTiers
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' BELTED SKIRT
        ' Select the dart shape style
        If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then
            Select Case udtStyleText.LStyle
                Case "Princess"
                Case "A-Line"
                    sLabel = "Front Waist Darts:"
                    sData = "1"
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                    sLabel = "Back Waist Darts:"
                    sData = "1"
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                Case Else
                    sLabel = "Front Waist Darts:"
                    sData = udtStyle.NumFWaistDarts.ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                    sLabel = "Back Waist Darts:"
                    sData = udtStyle.NumBWaistDarts.ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End Select
        End If
        If udtStyle.ULength = 3 Or udtStyle.ULength = 4 Then
            Select Case udtStyleText.LStyle
                Case "A-Line"
                    sLabel = "Front Waist Darts:"
                    sData = "1"
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                    sLabel = "Back Waist Darts:"
                    sData = "1"
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                Case Else
                    sLabel = "Front Waist Darts:"
                    sData = udtStyle.NumFWaistDarts.ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                    sLabel = "Back Waist Darts:"
                    sData = udtStyle.NumBWaistDarts.ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End Select
        End If

        ' Add special settings
        If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then
            ' PLEATS
            If udtStyleText.LStyle = "Pleated" Then
                sLabel = "Pleat Width:"
                sData = Math.Round(udtSetting.PleatWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If

            ' GATHERS
            If udtStyleText.LStyle = "Gathered" Then
                sLabel = "Skirt Gathers:"
                sData = Math.Round(udtSetting.SkirtGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
            If udtStyleText.LStyle = "Yoked" Then
                ' This yoke test uses the numeric udtStyle.LYoke code 3, while the gore test above
                ' compares the yoke text.
                If udtStyle.LYoke = 3 Then
                    sLabel = "Skirt Gathers:"
                    sData = Math.Round(udtSetting.SkirtGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                End If
            End If

            ' KNIFE PLEATS
            If udtStyleText.LStyle = "Knife Pleats" Then
                sLabel = "Number of Pleats:"
                sData = udtSetting.NumPleats.ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Pleat Width:"
                sData = Math.Round(udtSetting.PleatWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If

            ' INSET HEMS
            If udtStyleText.LStyle = "Inset Hem" Then
                sLabel = "Inset Panel Style:"
                sData = udtStyleText.InsetPleats
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        ElseIf udtStyle.ULength = 3 Or udtStyle.ULength = 4 Then
            ' Uses the numeric style code, not the text, so the row appears whenever the code is
            ' 2, whatever text it maps to.
            If udtStyle.LStyle = 2 Then
                sLabel = "Pleat Width:"
                sData = Math.Round(udtSetting.PleatWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If

            ' GATHERS
            If udtStyleText.LStyle = "Gathered" Then
                sLabel = "Skirt Gathers:"
                sData = Math.Round(udtSetting.SkirtGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If

            ' KNIFE PLEATS
            If udtStyleText.LStyle = "Knife Pleats" Then
                sLabel = "Number of Pleats:"
                sData = udtSetting.NumPleats.ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Pleat Width:"
                sData = Math.Round(udtSetting.PleatWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If

            ' INSET HEMS
            If udtStyleText.LStyle = "Inset Hem" Then
                sLabel = "Inset Panel Style:"
                sData = udtStyleText.InsetPleats
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Number of Pleats:"
                sData = udtSetting.NumPleats.ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Pleat Width:"
                sData = Math.Round(udtSetting.PleatWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If ' of satisfying the upper garment length factors

    End Sub

    ''' <summary>
    ''' Adds bodice dart rows. It is called only from UpperSettingsHTML, and only for the listed -W
    ''' style names. Each group of rows depends on its own dart code, so a style without front darts
    ''' can still show back dart rows.
    ''' </summary>
    Friend Sub DartDesignSettingsHTML()

        ' Add the body settings
        If udtStyle.FDarts > 0 Then
            ' The override row appears only for a positive value. The two dart point rows below
            ' always appear once FDarts is above 0.
            If udtSetting.DartOverride > 0 Then
                sLabel = "Dart Override:"
                sData = Math.Round(udtSetting.DartOverride * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If

            sLabel = "Dart Pt Vertical:"
            sData = Math.Round(udtSetting.DartPtVert * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Dart Pt Horizontal:"
            sData = Math.Round(udtSetting.DartPtHorz * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Upper and lower lengths are always shown as a pair whenever there is at least one torso
        ' dart on that side.
        If udtStyle.NumFTorsoDarts > 0 Then
            sLabel = "Upper Front Dart Length:"
            sData = Math.Round(udtSetting.UFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Lower Front Dart Length:"
            sData = Math.Round(udtSetting.LFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtStyle.NumBTorsoDarts > 0 Then
            sLabel = "Upper Back Dart Length:"
            sData = Math.Round(udtSetting.UBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)

            sLabel = "Lower Back Dart Length:"
            sData = Math.Round(udtSetting.LBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If


        ' Add the back dart length
        Select Case udtStyle.BDarts
            Case 1, 2, 3, 4
                sLabel = "Back Shoulder Dart Length:"
                sData = Math.Round(udtSetting.BShoulderDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Add shoulder dart position
        Select Case udtStyle.FDarts
            Case 4, 8, 13
                sLabel = "Shoulder Dart Position:"
                sData = Math.Round(udtSetting.ShoulderDartPos * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Only a position for the first back torso dart is printed, however many darts
        ' NumBTorsoDarts counts.
        If udtStyle.NumBTorsoDarts > 0 Then
            sLabel = "First Back Dart Position:"
            sData = Math.Round(udtSetting.BTorsoDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Writes the pants "Style" block. Style name lists decide which rows apply: the P1101, P1102
    ''' and P1110 pairs skip dart and crotch-cut rows, and the P1108 and P1109 pairs skip many more.
    ''' Optional measurements below appear only when positive.
    ''' </summary>
    Friend Sub PantsDesignSettingsHTML()

        ' Select Style
        sLabel = "Style"
        Call InsertTabHeading(sLabel, sBodyText)
        sLabel = "Garment Type:"
        sData = "Pants"
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Skort shape
        If udtStyle.SkortPanel = True Then
            sLabel = "Skort Shape:"
            sData = udtStyleText.SkirtWrapShape
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Waist fit
        sLabel = "Waistline:"
        sData = udtStyleText.LWaistline
        Call InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Waist Fit:"
        sData = udtStyleText.WaistFit
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Add closure
        If udtStyle.LClosure <> 0 Then
            sLabel = "Closure:"
            sData = udtStyleText.LClosure
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Leg shape
        Select Case udtStyle.StyleName
            Case "P1108-W", "P1108-C"
            Case Else
                sLabel = "Leg Style:"
                sData = udtStyleText.LegCut
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Belt loops
        If udtStyle.BeltLoops Then
            sLabel = "Belt Loops:"
            sData = "Yes"
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If


        ' Darts
        Select Case udtStyle.StyleName
            Case "P1101-W", "P1102-W", "P1110-W", 'unshaped pants waist darts
                "P1101-C", "P1102-C", "P1110-C"
            Case "P1108-W", "P1109-W", "P1108-C", "P1109-C"
            Case Else
                sLabel = "Darts:"
                sData = udtStyleText.LDarts
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                If udtStyleText.LDarts <> "Princess" Then
                    sLabel = "Front Waist Darts:"
                    sData = udtStyle.NumFWaistDarts.ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                    sLabel = "Back Waist Darts:"
                    sData = udtStyle.NumBWaistDarts.ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                End If
        End Select

        ' Crotch
        Call GetCrotchShapeHTML()
        Select Case udtStyle.StyleName
            Case "P1101-W", "P1102-W", "P1110-W",
                "P1101-C", "P1102-C", "P1110-C"
            Case Else
                Select Case udtStyle.StyleName
                    Case "P1108-W", "P1109-W", "P1108-C", "P1109-C"
                    Case Else
                        sLabel = "Crotch Cut:"
                        sData = udtStyleText.CrotchCut
                        Call InsertTextWithLabel(sLabel, sData, sBodyText)
                End Select
        End Select
        ' A separate flag adds a fixed "Wild Cut" row whatever the crotch cut text is.
        If udtStyle.WildCut = True Then
            sLabel = "Back Crotch:"
            sData = "Wild Cut"
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Length
        sLabel = "Pant Length:"
        sData = udtStyleText.PantLenOption
        Call InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Inseam Length:"
        ' CInt gives a whole number whatever RoundUnits is, and it rounds halves to even: a scaled
        ' 30.5 prints 30 and 31.5 prints 32.
        sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Flare and hem cir
        If udtStyle.PantLegStyle = 3 Then
            sLabel = "Hemline Flare:"
            sData = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        ElseIf udtStyle.PantLegStyle = 1 Or udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 5 Then
            Select Case udtStyle.StyleName
                Case "P1108-W", "P1109-W", "P1108-C", "P1109-C"
                Case Else
                    sLabel = "Hem Circumference:"
                    sData = Math.Round(udtSetting.PantHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End Select
        End If

        ' Elastic or waistband
        Select Case udtStyle.LWaist
            Case 1, 6, 12
                sLabel = "Waistband Width:"
                sData = Math.Round(udtSetting.WaistbandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Case 3, 4, 7, 8, 11
                sLabel = "Elastic Width:"
                sData = Math.Round(udtSetting.ElasticWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select
        If udtStyle.LWaist = 9 Then
            sLabel = "Front Yoke Depth:"
            sData = Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Back Depth:"
            sData = Math.Round(udtSetting.BYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Add special pattern setting
        Select Case udtStyle.StyleName
            Case "P1101-W", "P1102-W", "P1110-W", "P1108-W", "P1109-W", "P1101-C", "P1102-C", "P1110-C", "P1108-C", "P1109-C"
            Case Else
                sLabel = "Front Dart Length:"
                sData = Math.Round(udtSetting.LFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Back Dart Length:"
                sData = Math.Round(udtSetting.LBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Front Dart Position:"
                sData = Math.Round(udtSetting.FDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Back Dart Position:"
                sData = Math.Round(udtSetting.BDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' These six optional values print only when positive, so zero or negative settings leave
        ' no row.
        If udtSetting.SSMove > 0 Then
            sLabel = "Sideseam Movement:"
            sData = Math.Round(udtSetting.SSMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtSetting.CfDrop > 0 Then
            sLabel = "Center Front Waist Drop:"
            sData = Math.Round(udtSetting.CfDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtSetting.CbDrop > 0 Then
            sLabel = "Center Back Waist Drop:"
            sData = Math.Round(udtSetting.CbDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtSetting.SsDrop > 0 Then
            sLabel = "Sideseam Waist Drop:"
            sData = Math.Round(udtSetting.SsDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtSetting.FCrotchExt > 0 Then
            sLabel = "Front Crotch Extension:"
            sData = Math.Round(udtSetting.FCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtSetting.BCrotchExt > 0 Then
            sLabel = "Back Crotch Extension:"
            sData = Math.Round(udtSetting.BCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtSetting.HipShape > 0 Then
            sLabel = "Hip Shape:"
            sData = Math.Round(udtSetting.HipShape * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Add waist circumference
        Select Case udtStyle.StyleName
            Case "P1101-W", "P1102-W", "P1110-W", 'unshaped pants waist darts
                "P1101-C", "P1102-C", "P1110-C",
                "P1108-W", "P1109-W", "P1108-C", "P1109-C"
            Case Else
                sLabel = "Pant Waist Circumference:"
                sData = Math.Round(udtSetting.LowWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Knee width and hip width
        Select Case udtStyle.StyleName
            Case "P1102-W", "P1106-W", "P1103-W", "P1107-W", "P1108-W", "P1109-W", "P1102-C", "P1106-C", "P1103-C", "P1107-C", "P1108-C", "P1109-C"
            Case Else
                sLabel = "Knee Width:"
                sData = Math.Round(udtSetting.KneeCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Knee Depth:"
                sData = Math.Round(udtSetting.KneeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Hips
        Select Case udtStyle.StyleName
            Case "P1102-W", "P1106-W", "P1108-W", "P1109-W", "P1102-C", "P1106-C", "P1108-C", "P1109-C"
            Case Else
                sLabel = "Hip Depth:"
                sData = Math.Round(udtSetting.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Pleat width
        If udtStyleText.LDarts = "Pleats" Or udtStyleText.LDarts = "Box Pleats" Then
            sLabel = "Pleat Width:"
            sData = Math.Round(udtSetting.PleatWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Pants Panel
        If udtStyle.StyleName = "P1110-W" Or udtStyle.StyleName = "P1110-C" Then
            sLabel = "Panel Width:"
            sData = CInt(udtSetting.PantPanelWidth * udtGlobal.dUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Writes the skirt "Style" block. It opens its section with InsertTableHeadingHTML, where the
    ''' dress and pants writers use InsertTabHeading. Rows depend on style names, the lower style
    ''' text and numeric closure, waist and sweep codes, and a finished length includes any hemline
    ''' treatment width.
    ''' </summary>
    Friend Sub SkirtDesignSettingsHTML()

        ' Select Style
        Call InsertTableHeadingHTML("Style", gsBlueDivider, "3", sBodyText)
        sLabel = "Garment Type:"
        sData = "Skirt"
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' HEMLINE
        Select Case udtStyle.StyleName
            Case "S1107-W", "S1107-C"
                ' flounce style
                sLabel = "Flounce Style:"
                sData = udtStyleText.SkirtFlounce
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' PEPLUM TOP (SKIRT)
        Select Case udtStyle.StyleName
            Case "S1109-W", "S1109-C"
                sLabel = "Peplum Style:"
                sData = udtStyleText.PeplumStyle
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Skirt waistline
        sLabel = "Waistline:"
        sData = udtStyleText.LWaistline
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Add belt loops
        If udtStyle.BeltLoops = True Then
            sLabel = "Belt Loops:"
            sData = "Yes"
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Darts
        Select Case udtStyle.StyleName
            Case "S1101-W", "S1104-W", "S1105-W", "S1106-W", "S1108-W", "S1110-W",
                "S1101-C", "S1104-C", "S1105-C", "S1106-C", "S1108-C", "S1110-C"
            Case "S1102-W", "S1102-C"
                sLabel = "Front Waist Darts:"
                sData = "1"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Back Waist Darts:"
                sData = "1"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Case Else
                sLabel = "Front Waist Darts:"
                sData = udtStyle.NumFWaistDarts.ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Back Waist Darts:"
                sData = udtStyle.NumBWaistDarts.ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Closure
        If udtStyle.LClosure > 0 Then
            sLabel = "Closure:"
            sData = udtStyleText.LClosure
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' WRAPPED SKIRT
        Select Case udtStyle.LClosure
            Case 2
                sLabel = "Skirt Wrap Shape:"
                sData = udtStyleText.SkirtWrapShape
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' YOKED SKIRT
        If udtStyleText.LStyle = "Yoked" Then
            sLabel = "Yoke Style:"
            sData = udtStyleText.LYoke
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Yoke Depth:"
            sData = Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' INSET HEM PLEATS
        If udtStyleText.LStyle = "Inset Hem" Then
            sLabel = "Inset Panel:"
            sData = udtStyleText.InsetPleats
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' NUMBER OF GORES/PLEATS
        Select Case udtStyle.StyleName
            Case "S1104-W", "S1105-W", "S1104-C", "S1105-C"
                sLabel = "Number of Gores:"
                sData = udtStyleText.NumGores
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' YOKED SKIRT GORES
        If udtStyleText.LStyle = "Yoked" Then
            If udtStyleText.LYoke = "Gored" Then
                sLabel = "Number of Gores:"
                sData = udtStyleText.NumGores
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

        ' NUMBER OF TIERS
        If udtStyleText.LStyle = "Tiered" Or udtStyle.StyleName = "S1107-W" Or udtStyle.StyleName = "S1107-C" Or udtStyleText.LStyle = "Chevron" Then
            sLabel = "Number of Tiers:"
            sData = udtStyleText.NumTiers
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' The listed styles show no sweep row. The shape row after it is always added.
        Select Case udtStyle.StyleName
            Case "S1102-W", "S1106-W", "S1107-W", "S1108-W", "S1110-W",
                "S1102-C", "S1106-C", "S1107-C", "S1108-C", "S1110-C"
            Case Else
                sLabel = "Hemline Sweep:"
                sData = udtStyleText.HemlineSweep
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Hemline shape (always an entry for curved)
        sLabel = "Hemline Shape:"
        sData = udtStyleText.HemShape
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Insert box pleats
        If udtStyle.CFBoxPleat = True Then
            sLabel = "Center Front Box Pleat:"
            sData = "Yes"
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtStyle.SideBoxPleat = True Then
            sLabel = "Side Box Pleat:"
            sData = "Yes"
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtStyle.CbBoxPleat = True Then
            sLabel = "Center Back Box Pleat:"
            sData = "Yes"
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtStyle.FKickPleat = True Then
            sLabel = "Front Kick Pleat:"
            sData = "Yes"
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtStyle.BKickPleat = True Then
            sLabel = "Back Kick Pleat:"
            sData = "Yes"
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Length
        sLabel = "Skirt Length:"
        sData = udtStyleText.SkirtLenOption
        Call InsertTextWithLabel(sLabel, sData, sBodyText)
        ' Every hemline treatment above 0 except 6 adds RuffleWidth to the finished length.
        ' Treatment 6 is the godet option in HemlineTreatmentSettingsHTML, which has no width row.
        If (udtStyle.HemlineTreatment > 0) And (udtStyle.HemlineTreatment <> 6) Then
            ' For example, FinLength 24 with RuffleWidth 3 gives 27 for treatment 1. Treatment 0
            ' or 6 keeps 24.
            dFinLength = udtSetting.FinLength + udtSetting.RuffleWidth
        Else
            dFinLength = udtSetting.FinLength
        End If
        sLabel = "Finished Length:"
        ' CInt rounds the scaled length to a whole number with halves going to even, e.g. 26.5
        ' prints 26 and 27.5 prints 28.
        sData = CInt(dFinLength * udtGlobal.dUnits).ToString
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Button width
        If udtStyle.LClosure = 1 Then
            sLabel = "Button Size:"
            sData = Math.Round(udtSetting.ButtonWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Elastic or waistband
        Select Case udtStyle.LWaist
            Case 1, 6, 12
                sLabel = "Waistband Width:"
                sData = Math.Round(udtSetting.WaistbandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Case 3, 4, 7, 8, 11
                sLabel = "Elastic Width:"
                sData = Math.Round(udtSetting.ElasticWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select
        If udtStyle.LWaist = 9 Then
            sLabel = "Yoke Depth:"
            sData = Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Add the hemline flare if required
        If udtStyle.HemlineSweep = 2 Then
            Select Case udtStyle.StyleName
                Case "S1102-W", "S1102-C"
                Case Else
                    sLabel = "Hemline Flare:"
                    sData = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End Select
            If udtSetting.FlareDepth > 0 Then
                sLabel = "Flare Depth:"
                sData = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

        ' PLEATS
        If udtStyleText.LStyle = "Pleated" Then
            sLabel = "Pleat Width:"
            sData = CInt(udtSetting.PleatWidth * udtGlobal.dUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' KNIFE PLEATS
        If udtStyleText.LStyle = "Knife Pleats" Then
            sLabel = "Number of Pleats:"
            sData = udtSetting.NumPleats.ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Pleat Width:"
            sData = Math.Round(udtSetting.PleatWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Gathers on back waist
        If udtStyle.StyleName = "S1110-W" Or udtStyle.StyleName = "S1110-C" Then
            sLabel = "Skirt Gathers:"
            sData = Math.Round(udtSetting.SkirtGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Gathers on yoke
        If udtStyleText.LStyle = "Yoked" Then
            If udtStyleText.LYoke = "Gathered" Then
                sLabel = "Skirt Gathers:"
                sData = Math.Round(udtSetting.SkirtGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

        ' Add drop waistline if needed
        Select Case udtStyle.StyleName
            Case "S1101-W", "S1104-W", "S1105-W", "S1106-W", "S1108-W", "S1110-W",
                "S1101-C", "S1104-C", "S1105-C", "S1106-C", "S1108-C", "S1110-C"
            Case Else
                sLabel = "Front Dart Length:"
                sData = Math.Round(udtSetting.LFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Back Dart Length:"
                sData = Math.Round(udtSetting.LBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Front Dart Position:"
                sData = Math.Round(udtSetting.FDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Back Dart Position:"
                sData = Math.Round(udtSetting.BDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        If udtSetting.SSMove > 0 Then
            sLabel = "Sideseam Movement:"
            sData = Math.Round(udtSetting.SSMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtSetting.CfDrop > 0 Then
            sLabel = "Center Front Waist Drop:"
            sData = Math.Round(udtSetting.CfDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtSetting.CbDrop > 0 Then
            sLabel = "Center Back Waist Drop:"
            sData = Math.Round(udtSetting.CbDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtSetting.SsDrop > 0 Then
            sLabel = "Sideseam Waist Drop:"
            sData = Math.Round(udtSetting.SsDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Add Waist Circumference
        Select Case udtStyle.StyleName
            Case "S1106-W", "S1106-C", "S1110-C"
            Case Else
                If udtStyle.WaistFit <> 3 Then
                    sLabel = "Skirt Waist Circumference:"
                    sData = Math.Round(udtSetting.LowWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                End If
        End Select

        ' HIPS
        Select Case udtStyle.StyleName
            Case "S1106-W", "S1110-W"
            Case Else
                sLabel = "Hip Depth:"
                sData = Math.Round(udtSetting.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select


        ' One height row covers both kick pleat flags, so two kick pleats still give a single row.
        If udtStyle.FKickPleat = True Or udtStyle.BKickPleat = True Then
            sLabel = "Kick Pleat Height:"
            sData = Math.Round(udtSetting.KickPleatHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Writes the swimwear "Style" block. The silhouette text decides the tankini and bikini rows,
    ''' numeric codes decide the styleline and skirt rows, and the W1100 to W1102 names skip
    ''' neckline, crotch panel, shoulder or strap rows. The arm shape and crotch width rows are
    ''' always added.
    ''' </summary>
    Friend Sub SwimwearDesignSettingsHTML()

        ' Select Style
        Call InsertTableHeadingHTML("Style", gsBlueDivider, "3", sBodyText)
        sLabel = "Garment Type:"
        sData = "Swimwear"
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' silhouette
        sLabel = "Silhouette:"
        sData = udtStyleText.Silhouette
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' stretchability
        sLabel = "Stretch Type:"
        sData = udtStyleText.StretchFactor
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' TOP
        If udtStyleText.Silhouette = "Tankini" Then
            sLabel = "Waistline:"
            sData = udtStyleText.ULength
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Waist fit
        If udtStyleText.Silhouette = "Tankini" Then
            sLabel = "Waist Fit:"
            sData = udtStyleText.WaistFit
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' BRIEF/SKIRT
        ' Leg style
        sLabel = "Leg Style:"
        sData = udtStyleText.LeotardLegStyle
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Neckline
        Select Case udtStyle.StyleName
            Case "W1102-W", "W1102-C"
            Case Else
                Call GetNeckShapeHTML()
        End Select

        Select Case udtStyle.StyleName
            Case "W1102-W", "W1102-C"
            Case Else
                If udtStyle.CrotchPanel = True Then
                    sLabel = "Crotch Panel:"
                    sData = "Yes"
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                End If
        End Select

        ' Add styleline
        If udtStyle.FDarts > 0 Then
            sLabel = "Styleline:"
            sData = udtStyleText.FDarts
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' PANTS

        If udtStyleText.Silhouette = "Bikini" Or udtStyleText.Silhouette = "Tankini" Then
            ' Add pant style
            sLabel = "Panty Style:"
            sData = udtStyleText.PantyStyle
            Call InsertTextWithLabel(sLabel, sData, sBodyText)

            ' Insert darts
            If udtStyle.LDarts > 0 Then
                sLabel = "Panty Styleline:"
                sData = udtStyleText.LDarts
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If

            ' Add the stretch factor.
            sLabel = "Panty Stretch:"
            sData = udtStyleText.PantyStretch
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' SKORT
        ' Add skort
        If udtStyle.LStyle > 0 Then
            sLabel = "Skirt Style:"
            sData = udtStyleText.LStyle
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Skirt Length:"
            sData = Math.Round(udtSetting.FinLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Add armhole depth
        If udtSetting.Armdrop <> 0 Then
            sLabel = "Armhole Depth:"
            sData = Math.Round(udtSetting.Armdrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Arm shape click rows are always added for swimwear. The shoulder rows after them are
        ' skipped for the W1101 and W1102 pairs and otherwise each need a non-zero value.
        Call GetArmShapeHTML()
        Select Case udtStyle.StyleName
            Case "W1101-W", "W1102-W", "W1101-C", "W1102-C"
            Case Else
                If udtSetting.ShoulderLength <> 0 Then
                    sLabel = "Shoulder Length:"
                    sData = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                End If
                If udtSetting.ShoulderHeight <> 0 Then
                    sLabel = "Shoulder Height:"
                    sData = Math.Round(udtSetting.ShoulderHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                End If
                If udtSetting.ShoulderPoint <> 0 Then
                    sLabel = "Shoulder Point:"
                    sData = Math.Round(udtSetting.ShoulderPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                End If
        End Select

        ' Add crotch width.
        sLabel = "Crotch Width:"
        sData = Math.Round(udtSetting.CrotchWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Add strap width
        Select Case udtStyle.StyleName
            Case "W1100-W", "W1101-C" 'VSB
            Case Else
                sLabel = "Strap Width:"
                sData = Math.Round(udtSetting.StrapWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Add raise
        If udtStyle.ULength = 3 Then
            sLabel = "Raise Waistline:"
            sData = Math.Round(udtSetting.RaiseWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' TANKINI
        ' Waist/hemline length
        If udtStyleText.Silhouette = "Tankini" Then
            sLabel = "Waist/Hem Length:"
            sData = Math.Round(udtSetting.FinLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)

            ' Only the "Classic" lower style adds a hip depth row.
            Select Case udtStyleText.LStyle
                Case "Classic"
                    sLabel = "Hip Depth:"
                    sData = Math.Round(udtSetting.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End Select

            'Center front/extension settings
            If udtSetting.CfExtension > 0 Then
                sLabel = "Cf/Extension:"
                sData = Math.Round(udtSetting.CfExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
            If udtSetting.CbExtension > 0 Then
                sLabel = "Cb/Extension:"
                sData = Math.Round(udtSetting.CbExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the "Sleeves" section. The heading and arm shape rows are always added, but every
    ''' sleeve detail row needs a style code above 1. Each detail is keyed to its own list of sleeve
    ''' style codes, so a code can appear in one list and not in another.
    ''' </summary>
    Friend Sub SleeveDesignSettingsHTML()

        ' Sleeve additions
        Call InsertTableHeadingHTML("Sleeves", gsBlueDivider, "3", sBodyText)
        If udtStyle.SleeveStyle > 1 Then
            sLabel = "Sleeve Style:"
            sData = udtStyleText.SleeveStyle
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            ' Add sleeve underarm seam as appropriate
            Select Case udtStyle.SleeveStyle
                Case 2, 3, 10, 11, 17, 20, 21, 24
                    sLabel = "Sleeve Underarm Seam:"
                    sData = udtStyleText.SleeveSeam
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End Select
            ' Add sleeve hemline shape as appropriate
            Select Case udtStyle.SleeveStyle
                Case 2, 3, 10, 11, 20, 21, 24
                    sLabel = "Sleeve Hemline Shape:"
                    sData = udtStyleText.SleeveHemShape
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End Select

            ' Add raglan style
            If udtStyle.SleeveStyle = 21 Then
                sLabel = "Raglan Style:"
                sData = udtStyleText.RaglanStyle
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If

            ' Add sleeve pleat width
            If udtStyle.SleeveStyle = 11 Then
                sLabel = "Sleeve Pleat Width:"
                sData = Math.Round(udtSetting.SleevePleatWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If

            ' Add the sleeve length option as appropriate
            Select Case udtStyle.SleeveStyle
                Case 1, 4, 7, 25, 27, 31, 37, 49
                Case Else
                    sLabel = "Sleeve Length:"
                    sData = udtStyleText.SleeveLenOption
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End Select
            ' Add sleeve ease
            Select Case udtStyle.SleeveStyle
                Case 21, 22, 23, 24, 27, 49
                Case Else
                    If gdCapDiff <> 0 Then
                        sLabel = "Sleeve Cap Ease:"
                        sData = Math.Round(gdCapDiff, 2).ToString
                        Call InsertTextWithLabel(sLabel, sData, sBodyText)
                    End If
            End Select

            ' Sleeve Overarm Length
            Select Case udtStyle.SleeveStyle
                Case 2, 3, 5, 6, 8, 11, 12, 13, 17, 20, 21, 22, 23, 24
                    sLabel = "Sleeve Underarm Length:"
                    sData = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                    If gdSleeveOverarmLength > 0 Then
                        sLabel = "Sleeve Overarm Length:"
                        sData = Math.Round(gdSleeveOverarmLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        Call InsertTextWithLabel(sLabel, sData, sBodyText)
                    End If
            End Select

            ' Add sleeve hemline circumference as appropriate
            Select Case udtStyle.SleeveStyle
                Case 2, 3, 6, 8, 10, 11, 17, 21, 22, 23, 24
                    sLabel = "Sleeve Hem Circumference:"
                    sData = Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End Select

            ' Only code 34 shows elbow depth and elbow circumference.
            Select Case udtStyle.SleeveStyle
                Case 34
                    sLabel = "Sleeve Elbow Depth:"
                    sData = Math.Round(udtSetting.SleeveElbowDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)

                    sLabel = "Sleeve Elbow Circum.:"
                    sData = Math.Round(udtSetting.SleeveElbowCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End Select


            ' Add the cap height setting
            If udtSetting.SleeveCapHeight <> 0 Then
                Select Case udtStyle.SleeveStyle
                    Case 2, 3, 4, 6, 7, 11, 15, 16
                        sLabel = "Sleeve Cap Height Adj:"
                        sData = Math.Round(udtSetting.SleeveCapHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        Call InsertTextWithLabel(sLabel, sData, sBodyText)
                End Select
            End If

            ' Sleeve gathers
            If udtStyle.SleeveStyle = 8 Then
                sLabel = "Sleeve Gathers:"
                sData = Math.Round(udtSetting.SleeveGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If

            ' Add sleeve flare
            If udtStyle.SleeveSeam = 6 Then
                sLabel = "Sleeve Flare:"
                sData = Math.Round(udtSetting.SleeveFlare * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If

            ' Add godet style
            If udtStyle.SleeveHemShape = 7 Then
                sLabel = "Sleeve Godet Style:"
                sData = udtStyleText.SleeveGodetStyle
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If

            ' Add sleeve cuff
            If udtStyle.SleeveCuff > 0 Then
                sLabel = "Sleeve Cuff:"
                sData = udtStyleText.SleeveCuff
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Sleeve Cuff Width:"
                sData = Math.Round(udtSetting.SleeveCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Sleeve Cuff Length:"
                sData = Math.Round(udtSetting.SleeveCuffLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If

            ' Add sleeve placket
            If udtStyle.SleevePlacket > 0 Then
                sLabel = "Sleeve Placket:"
                sData = udtStyleText.SleevePlacket
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

        ' Add arm shape
        Call GetArmShapeHTML()
    End Sub

    ''' <summary>
    ''' Writes the "Collar" section. Style and width are always shown, and only the J1101 pair adds
    ''' the notch and lapel rows. The two angles are rounded to RoundUnits decimals without dUnits
    ''' scaling, because they are not lengths.
    ''' </summary>
    Friend Sub CollarDesignSettingsHTML()

        ' Collar settings
        Call InsertTableHeadingHTML("Collar", gsBlueDivider, "3", sBodyText)
        sLabel = "Collar Style:"
        sData = udtStyleText.CollarStyle
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Add the width setting
        sLabel = "Collar Width:"
        sData = Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Add the notched collar settings
        Select Case udtStyle.StyleName
            Case "J1101-W", "J1101-C"
                sLabel = "Notch Width:"
                sData = Math.Round(udtSetting.NotchWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Notch Depth:"
                sData = Math.Round(udtSetting.NotchDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Notch Angle:"
                sData = Math.Round(udtSetting.NotchAngle, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Lapel Width:"
                sData = Math.Round(udtSetting.LapelWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)

                sLabel = "Lapel Angle:"
                sData = Math.Round(udtSetting.LapelAngle, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Notch Collar Point:"
                sData = Math.Round(udtSetting.NotchPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Notch Peak Depth:"
                sData = Math.Round(udtSetting.PeakDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

    End Sub

    ''' <summary>
    ''' Writes the "Pocket" section. The heading is always added, then up to four groups that each
    ''' depend on their own text value being other than "No Pocket" or "No Flap". Lower and upper
    ''' flaps use the same labels, so both can appear as rows with the same wording.
    ''' </summary>
    Friend Sub PocketDesignSettingsHTML()

        Call InsertTableHeadingHTML("Pocket", gsBlueDivider, "3", sBodyText)

        ' Add the integrated pocket style
        If udtStyleText.LPocket <> "No Pocket" Then
            sLabel = "Integrated Pocket Style:"
            sData = udtStyleText.LPocket
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            ' The two Selects test different lists, so at most one of them adds rows. "Zip Pouch",
            ' "Welt" and "Slash" read the bag depth from PktDepth, while "Trouser", "Scoop",
            ' "Jeans" and "Western" show PktDepth as pocket depth and BagDepth as bag depth.
            Select Case udtStyleText.LPocket
                Case "Zip Pouch"
                    sLabel = "Pocket Opening:"
                    sData = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                    sLabel = "Pocket Bag Depth:"
                    sData = Math.Round(udtSetting.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                Case "Welt", "Slash"
                    sLabel = "Pocket Height:"
                    sData = Math.Round(udtSetting.LPocketHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                    sLabel = "Pocket Opening:"
                    sData = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                    sLabel = "Pocket Bag Depth:"
                    sData = Math.Round(udtSetting.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End Select
            Select Case udtStyleText.LPocket
                Case "Trouser", "Scoop", "Jeans", "Western"
                    sLabel = "Pocket Opening:"
                    sData = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                    sLabel = "Pocket Depth:"
                    sData = Math.Round(udtSetting.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                    sLabel = "Pocket Bag Depth:"
                    sData = Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End Select


        End If


        ' FOURTH LEVEL
        If udtStyleText.UPocket <> "No Pocket" Then
            sLabel = "Applied Pocket Style:"
            sData = udtStyleText.UPocket
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Applied Pocket Height:"
            sData = Math.Round(udtSetting.UPocketHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Applied Pocket Width:"
            sData = Math.Round(udtSetting.UPocketWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' FIFTH LEVEL
        If udtStyleText.LFlap <> "No Flap" Then
            sLabel = "Pocket/Flap Style:"
            sData = udtStyleText.LFlap
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Pocket Height:"
            sData = Math.Round(udtSetting.LFlapHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Pocket/Flap Width:"
            sData = Math.Round(udtSetting.LFLapWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' SIXTH LEVEL
        If udtStyleText.UFlap <> "No Flap" Then
            sLabel = "Pocket/Flap Style:"
            sData = udtStyleText.UFlap
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Pocket Height:"
            sData = Math.Round(udtSetting.UFLapHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Pocket/Flap Width:"
            sData = Math.Round(udtSetting.UFlapWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Writes the dress and skirt hemline treatment rows. The treatment text is always printed, and
    ''' codes 1 to 6 add their detail rows. Codes 1 to 5 all show RuffleWidth under some label, the
    ''' same width the skirt and upper blocks add to the finished length. Code 6 shows godet rows
    ''' and adds no width.
    ''' </summary>
    Friend Sub HemlineTreatmentSettingsHTML()

        sLabel = "Hemline:"
        sData = udtStyleText.HemlineTreatment
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Select the ruffles
        If udtStyle.HemlineTreatment = 1 Then
            ' Add the ruffle width
            sLabel = "Ruffle Width:"
            sData = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            ' Add the ruffle gathers
            sLabel = "Ruffle Gathers:"
            sData = Math.Round(udtSetting.RuffleGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Select pleats or scallops
        If udtStyle.HemlineTreatment = 2 Or udtStyle.HemlineTreatment = 3 Then
            ' Add the ruffle width
            sLabel = "Ruffle Width:"
            sData = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Select flounces
        If udtStyle.HemlineTreatment = 4 Then
            ' Add the flounce width
            sLabel = "Ruffle Width:"
            sData = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            ' Add the point depth
            sLabel = "Scallop Depth:"
            sData = Math.Round(udtSetting.PointDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Select points
        If udtStyle.HemlineTreatment = 5 Then
            ' Add the ruffle width
            sLabel = "Ruffle Width:"
            sData = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            ' Add the point depth
            sLabel = "Point Depth:"
            sData = Math.Round(udtSetting.PointDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Add Godets
        If udtStyle.HemlineTreatment = 6 Then
            ' Add godet style
            sLabel = "Godet Style:"
            sData = udtStyleText.GodetStyle
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            ' Add godet height
            sLabel = "Godet Height:"
            sData = Math.Round(udtSetting.GodetHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            ' Add godet width
            sLabel = "Godet Width:"
            sData = Math.Round(udtSetting.GodetWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Writes the pants hemline rows. Each branch matches the hemline text exactly, and many of
    ''' them print the shared RuffleWidth under their own label ("Flounce Width", "Pleat Width",
    ''' "Ribbing Width"). Text that matches no branch shows only the hemline row.
    ''' </summary>
    Friend Sub PantsHemlineSettingsHTML()

        sLabel = "Hemline:"
        sData = udtStyleText.PantsHemline
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' GODETS
        If udtStyleText.PantsHemline = "Godets" Then
            ' Add godet style
            sLabel = "Godet Style:"
            sData = udtStyleText.GodetStyle
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            ' Add godet height
            sLabel = "Godet Height:"
            sData = Math.Round(udtSetting.GodetHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            ' Add godet width
            sLabel = "Godet Width:"
            sData = Math.Round(udtSetting.GodetWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' FLounce
        If udtStyleText.PantsHemline = "Flounce" Then
            sLabel = "Flounce Width:"
            sData = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Cuffs
        If udtStyleText.PantsHemline = "Cuffs" Then
            sLabel = "Pant Cuff Width:"
            sData = Math.Round(udtSetting.PantCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Ruffles
        If udtStyleText.PantsHemline = "Ruffles" Then
            sLabel = "Flounce Width:"
            sData = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Ruffle Gathers:"
            sData = Math.Round(udtSetting.RuffleGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Scallops
        If udtStyleText.PantsHemline = "Scallops" Then
            sLabel = "Ruffle Width:"
            sData = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Scallop Depth:"
            sData = Math.Round(udtSetting.PointDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Pleats
        If udtStyleText.PantsHemline = "Pleats" Then
            sLabel = "Pleat Width:"
            sData = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Ribbing
        If udtStyleText.PantsHemline = "Ribbing" Then
            sLabel = "Ribbing Width:"
            sData = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Handkerchief
        If udtStyleText.PantsHemline = "Handkerchief" Then
            sLabel = "Flounce Width:"
            sData = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If


    End Sub

    ''' <summary>
    ''' Writes the "Body Measurements" section. It always prints nine measurements from udtMeas,
    ''' each scaled and rounded like the settings, and adds the bra cup size text only when BodyType
    ''' is 0.
    ''' </summary>
    Friend Sub PrintSummaryMeasurementsHTML()

        ' Print Measurements
        Call InsertTableHeadingHTML("Body Measurements", gsBlueDivider, "3", sBodyText)
        sLabel = "Chest Circumference:"
        sData = Math.Round(udtMeas.ChestCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        Call InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Center Back Length:"
        sData = Math.Round(udtMeas.Cb * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        Call InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Back Shoulder Width:"
        sData = Math.Round(udtMeas.BWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        Call InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Neck Circumference:"
        sData = Math.Round(udtMeas.NeckCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        Call InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Waist Circumference:"
        sData = Math.Round(udtMeas.WaistCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        Call InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Hip Circumference:"
        sData = Math.Round(udtMeas.HipCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        Call InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Crotch Length:"
        sData = Math.Round(udtMeas.CrotchLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        Call InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Bicep Circumference:"
        sData = Math.Round(udtMeas.Bicep * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        Call InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Height:"
        sData = Math.Round(udtMeas.Height * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        Call InsertTextWithLabel(sLabel, sData, sBodyText)
        If udtGlobal.BodyType = 0 Then
            sLabel = "Bra Cup Size:"
            sData = udtMeas.BraCupSize
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Adds the neckline rows shared by the swimwear and upper-garment writers. The D1109 names
    ''' skip only the neckline text rows; their depth, width, point and click rows still depend on
    ''' the codes and values below.
    ''' </summary>
    Friend Sub GetNeckShapeHTML()

        ' Neckline shapes
        Select Case udtStyle.StyleName
            Case "D1109-W", "D1109-C", "D1109-M"
            Case Else
                sLabel = "Front Neckline:"
                sData = udtStyleText.FNeckline
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Back Neckline:"
                sData = udtStyleText.BNeckline
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select
        ' Front and back depths use separate code lists. A neckline code outside its list shows no
        ' depth, even when a depth value is set.
        Select Case udtStyle.FNeckline
            Case 1, 2, 3, 5, 6, 9, 10, 11, 12, 14, 16, 17, 24, 33
                sLabel = "Front Neckline Depth:"
                sData = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        Select Case udtStyle.BNeckline
            Case 1, 2, 3, 5, 6, 8, 9, 10, 11, 12, 13, 14, 17
                sLabel = "Back Neckline Depth:"
                sData = Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Width needs a positive value, while point needs only a non-zero one, so a negative point
        ' offset is printed.
        If udtSetting.NeckWidth > 0 Then
            sLabel = "Neckline Width:"
            sData = Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtSetting.NeckPoint <> 0 Then
            sLabel = "Neckline Point:"
            sData = Math.Round(udtSetting.NeckPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        ' Click offsets are printed raw, not scaled or rounded, and the sign only picks the label.
        ' For example, -2 prints "Front Neckline Shape Down:" with "-2 clicks", keeping the minus
        ' sign.
        If udtSetting.FNeckHeight <> 0 Then
            If udtSetting.FNeckHeight > 0 Then
                sLabel = "Front Neckline Shape Up:"
                sData = udtSetting.FNeckHeight & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Front Neckline Shape Down:"
                sData = udtSetting.FNeckHeight & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If
        If udtSetting.FMidNeckWidth <> 0 Then
            If udtSetting.FMidNeckWidth > 0 Then
                sLabel = "Front Neckline Shape Left:"
                sData = udtSetting.FMidNeckWidth & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Front Neckline Shape Right:"
                sData = udtSetting.FMidNeckWidth & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If
        If udtSetting.BNeckHeight <> 0 Then
            If udtSetting.BNeckHeight > 0 Then
                sLabel = "Back Neckline Shape Up:"
                sData = udtSetting.BNeckHeight & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Back Neckline Shape Down:"
                sData = udtSetting.BNeckHeight & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If
        ' For the back width a positive value is labelled Right. The front width block above
        ' labels a positive value Left.
        If udtSetting.BMidNeckWidth <> 0 Then
            If udtSetting.BMidNeckWidth > 0 Then
                sLabel = "Back Neckline Shape Right:"
                sData = udtSetting.BMidNeckWidth & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Back Neckline Shape Left:"
                sData = udtSetting.BMidNeckWidth & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds armhole click offset rows, using the same sign-to-label pattern as the neckline rows. A
    ''' zero value adds no row, and for the back width a positive value is labelled Right, as in the
    ''' neckline block.
    ''' </summary>
    Friend Sub GetArmShapeHTML()
        If udtSetting.FChestLevel <> 0 Then
            If udtSetting.FChestLevel > 0 Then
                sLabel = "Front Armhole Shape Up:"
                sData = udtSetting.FChestLevel & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Front Armhole Shape Down:"
                sData = udtSetting.FChestLevel & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If
        If udtSetting.FChestWidth <> 0 Then
            If udtSetting.FChestWidth > 0 Then
                sLabel = "Front Armhole Shape Left:"
                sData = udtSetting.FChestWidth & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Front Armhole Shape Right:"
                sData = udtSetting.FChestWidth & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If
        If udtSetting.BChestLevel <> 0 Then
            If udtSetting.BChestLevel > 0 Then
                sLabel = "Back Armhole Shape Up:"
                sData = udtSetting.BChestLevel & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Back Armhole Shape Down:"
                sData = udtSetting.BChestLevel & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If
        If udtSetting.BChestWidth <> 0 Then
            If udtSetting.BChestWidth > 0 Then
                sLabel = "Back Armhole Shape Right:"
                sData = udtSetting.BChestWidth & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Back Armhole Shape Left:"
                sData = udtSetting.BChestWidth & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds crotch click offset rows for pants, with the same rules: zero adds nothing, the sign
    ''' chooses Up or Down and Left or Right, and the value prints with its sign and " clicks".
    ''' </summary>
    Friend Sub GetCrotchShapeHTML()

        If udtSetting.FCrotchHeight <> 0 Then
            If udtSetting.FCrotchHeight > 0 Then
                sLabel = "Front Crotch Shape Up:"
                sData = udtSetting.FCrotchHeight & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Front Crotch Shape Down:"
                sData = udtSetting.FCrotchHeight & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If
        If udtSetting.FCrotchWidth <> 0 Then
            If udtSetting.FCrotchWidth > 0 Then
                sLabel = "Front Crotch Shape Left:"
                sData = udtSetting.FCrotchWidth & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Front Crotch Shape Right:"
                sData = udtSetting.FCrotchWidth & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If
        If udtSetting.BCrotchHeight <> 0 Then
            If udtSetting.BCrotchHeight > 0 Then
                sLabel = "Back Crotch Shape Up:"
                sData = udtSetting.BCrotchHeight & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Back Crotch Shape Down:"
                sData = udtSetting.BCrotchHeight & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If
        If udtSetting.BCrotchWidth <> 0 Then
            If udtSetting.BCrotchWidth > 0 Then
                sLabel = "Back Crotch Shape Right:"
                sData = udtSetting.BCrotchWidth & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Back Crotch Shape Left:"
                sData = udtSetting.BCrotchWidth & " clicks"
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the upper-garment "Settings" section for dresses. Rows depend on closure codes, style
    ''' name lists, waist style and length codes, and the sign of each optional setting. The
    ''' finished length adds any hemline treatment width and the center back measurement before
    ''' scaling. The stretch type row is always last.
    ''' </summary>
    Friend Sub UpperSettingsHTML()

        ' Upper garment settings
        Call InsertTableHeadingHTML("Settings", gsBlueDivider, "3", sBodyText)

        ' Button size
        Select Case udtStyle.UClosure
            Case 1, 2, 7, 8
                sLabel = "Button Size:"
                sData = Math.Round(udtSetting.ButtonWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Neckline if dress
        Select Case udtStyle.StyleName
            Case "D1102-W", "D1103-W", "D1108-W"
            Case Else
                Call GetNeckShapeHTML()
        End Select

        ' Only these -W names get the bodice dart rows from DartDesignSettingsHTML.
        Select Case udtStyle.StyleName
            Case "T1100-W", "T1102-W", "T1104-W", "D1100-W", "D1103-W", "D1104-W", "D1106-W"
                Call DartDesignSettingsHTML()
        End Select

        If udtStyle.FWaistStyle > 1 Then
            sLabel = "Cf/Waist Depth:"
            sData = Math.Round(udtSetting.CfWaistDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtStyle.BWaistStyle > 1 Then
            sLabel = "Cb/Waist Depth:"
            sData = Math.Round(udtSetting.CbWaistDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Center front and back length
        If udtSetting.CfLength > 0 Then
            sLabel = "Center Front Length:"
            sData = Math.Round(udtSetting.CfLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Add arm depth
        If udtSetting.ArmDropSetting > 0 Then
            sLabel = "Armhole Depth:"
            sData = Math.Round(udtSetting.ArmDropSetting * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' If there is a tummy adjustment, print
        If udtSetting.TummyAdj > 0 Then
            sLabel = "Tummy Adj:"
            sData = Math.Round(udtSetting.TummyAdj * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Add sideseam movement
        If udtSetting.SideArmPoint > 0 Then
            sLabel = "Side/Arm Point:"
            sData = Math.Round(udtSetting.SideArmPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtSetting.SideWaistPoint > 0 Then
            sLabel = "Side/Waist Point:"
            sData = Math.Round(udtSetting.SideWaistPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtSetting.SideHipPoint > 0 Then
            sLabel = "Side/Hip Point:"
            sData = Math.Round(udtSetting.SideHipPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' If there is a CF extension display
        If udtSetting.CfExtension > 0 Then
            sLabel = "Cf/Extension:"
            sData = Math.Round(udtSetting.CfExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' If there is a CB extension display
        If udtSetting.CbExtension > 0 Then
            sLabel = "Cb/Extension:"
            sData = Math.Round(udtSetting.CbExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Add pads on tops
        If udtSetting.ShoulderPad > 0 Then
            sLabel = "Shoulder Pad:"
            sData = Math.Round(udtSetting.ShoulderPad * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Add shoulder height
        If udtSetting.ShoulderHeight <> 0 Then
            sLabel = "Shoulder Height:"
            sData = Math.Round(udtSetting.ShoulderHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Add shoulder length on tops
        If udtSetting.ShoulderLength <> 0 Then
            sLabel = "Shoulder Length:"
            sData = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Add shoulder point on tops
        If udtSetting.ShoulderPoint <> 0 Then
            sLabel = "Shoulder Point:"
            sData = Math.Round(udtSetting.ShoulderPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' YOKE
        If udtStyle.UYoke > 0 Then
            sLabel = "Yoke:"
            sData = udtStyleText.UYoke
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Front Yoke Depth:"
            sData = Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Back Yoke Depth:"
            sData = Math.Round(udtSetting.BYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        'RAISE WAIST
        If udtStyle.ULength = 2 Or udtStyle.ULength = 3 Or udtStyle.ULength = 4 Then
            sLabel = "Raise Waistline:"
            sData = Math.Round(udtSetting.RaiseWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Add blousing
        If udtSetting.Blousing > 0 Then
            sLabel = "Blousing:"
            sData = CInt(udtSetting.Blousing * udtGlobal.dUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Add the hemline length
        If (udtStyle.HemlineTreatment > 0) And (udtStyle.HemlineTreatment <> 6) Then
            ' Same rule as the skirt length: treatments other than 0 and 6 add RuffleWidth.
            dFinLength = udtSetting.FinLength + udtSetting.RuffleWidth
        Else
            dFinLength = udtSetting.FinLength
        End If
        sLabel = "Finished Cb/Hem Length:"
        ' The Cb/Hem length adds the center back measurement before scaling, e.g. dFinLength 22 +
        ' Cb 16.25 = 38.25, which CInt shows as 38.
        sData = CInt((dFinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Go around the shape
        Select Case udtStyle.WaistFit
            Case 1, 2
                sLabel = "Hip Depth:"
                sData = Math.Round(udtSetting.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select


        ' Add the flare and the flare depth
        Select Case udtStyle.StyleName
            Case "D1100-W"
            Case Else
                If udtStyle.HemlineSweep = 2 Then
                    sLabel = "Hemline Flare:"
                    sData = Math.Round(udtSetting.HemFlare * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                    If udtSetting.FlareDepth > 0 Then
                        sLabel = "Hemline Flare Depth:"
                        sData = Math.Round(udtSetting.FlareDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        Call InsertTextWithLabel(sLabel, sData, sBodyText)
                    End If
                End If
        End Select

        ' One height row covers both kick pleat flags, as in the skirt block.
        If udtStyle.FKickPleat = True Or udtStyle.BKickPleat = True Then
            sLabel = "Kick Pleat Height:"
            sData = Math.Round(udtSetting.KickPleatHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        sLabel = "Stretch Type:"
        sData = udtStyleText.StretchFactor
        Call InsertTextWithLabel(sLabel, sData, sBodyText)

    End Sub
    ''' <summary>
    ''' Adds the seam allowance row and the ease rows. With units 0 the stored seam allowance prints
    ''' unchanged. With units 1 it is looked up in a fixed table rather than scaled by dUnits. Any
    ''' other units value prints no seam row.
    ''' </summary>
    Friend Sub SeamsAndEaseHTML()

        ' Seam allowance
        Select Case udtGlobal.iUnits
            Case 0
                sLabel = "Seam Allowance:"
                sData = udtSetting.SeamAll.ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
            Case 1
                Dim sTemp As Double
                ' Select Case on a Double needs an exact match, so only the nine listed values map
                ' as shown. For example, 0.5 prints 1.3, while 0.3 or 0.4 fall to Case Else and
                ' print 1.6.
                Select Case udtSetting.SeamAll
                    Case 0
                        sTemp = 0.0
                    Case 0.125
                        sTemp = 0.3
                    Case 0.25
                        sTemp = 0.6
                    Case 0.375
                        sTemp = 1.0
                    Case 0.5
                        sTemp = 1.3
                    Case 0.625
                        sTemp = 1.6
                    Case 0.75
                        sTemp = 2.0
                    Case 0.875
                        sTemp = 2.5
                    Case 1
                        sTemp = 3
                    Case Else
                        sTemp = 1.6
                End Select
                sLabel = "Seam Allowance:"
                sData = sTemp.ToString
                Call InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' UPPER GARMENT
        Select Case giGarmentType 'Select pattern and complete bottom table
            Case 9, 11, 13
                ' Nothing to add
            Case Else
                Select Case giGarmentType
                    Case 2, 3, 4, 5, 7
                        ' The D1102 pair is the only dress-type style with no chest ease row.
                        Select Case udtStyle.StyleName
                            Case "D1102-W", "D1102-C"
                            Case Else
                                sLabel = "Chest Ease:"
                                sData = Math.Round(udtSetting.ChestEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                        End Select
                End Select
                Select Case udtStyle.WaistFit
                    Case 1, 2
                        sLabel = "Waist Ease:"
                        sData = Math.Round(udtSetting.WaistEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        Call InsertTextWithLabel(sLabel, sData, sBodyText)
                End Select
                ' For types 2, 3, 4, 5 and 7, the listed tops and dresses skip hip ease. Every
                ' other type that reaches this point, such as pants or skirts, always shows it.
                Select Case giGarmentType
                    Case 2, 3, 4, 5, 7
                        Select Case udtStyle.StyleName
                            Case "T1102-W", "T1103-W", "D1101-W", "D1102-W", "D1107-W", "D1108-W", "T1108-W", "T1109-W", "T1110-W",
                                "T1102-C", "T1103-C", "D1101-C", "D1102-C", "D1107-C", "D1108-C", "T1108-C", "T1109-C", "T1110-C"
                            Case Else
                                sLabel = "Hip Ease:"
                                sData = Math.Round(udtSetting.HipEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                                Call InsertTextWithLabel(sLabel, sData, sBodyText)
                        End Select
                    Case Else
                        sLabel = "Hip Ease:"
                        sData = Math.Round(udtSetting.HipEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        Call InsertTextWithLabel(sLabel, sData, sBodyText)
                End Select
                ' Crotch ease appears only for types 5 and 6. Type 5 also gets chest ease above,
                ' even though the entry point adds no style section for it.
                If giGarmentType = 5 Or giGarmentType = 6 Then
                    sLabel = "Crotch Ease:"
                    sData = Math.Round(udtSetting.CrotchEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call InsertTextWithLabel(sLabel, sData, sBodyText)
                End If
        End Select


    End Sub


End Module
