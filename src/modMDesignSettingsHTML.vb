' Builds the style summary page for the current style as one HTML string in sBodyText, then writes
' it to disk. HTMLDesignSettingsMen is the entry point. It clears the string and adds the head,
' title and chart, program and units rows. It then picks garment-specific sections by
' giGarmentType, and adds seams and ease, measurements, notes, pictures and the footer. Each row
' is staged in the shared sLabel/sData pair and appended by the Insert helpers, so rows appear in
' call order. Lengths are scaled by udtGlobal.dUnits and usually rounded to udtGlobal.RoundUnits
' decimals, and giPrintSaveFlag picks the output file.
Imports System.IO

Module modMDesignSettingsHTML
    ''**********************************************************************************************************************************************************************
    ''   This is the procedure that builds the HTML document for the design settings page of the style summary.
    ''**********************************************************************************************************************************************************************

    Private dFinLength As Double
    ''' <summary>
    ''' These fields are shared by every routine in this module, so only one summary can be built at
    ''' a time. sLabel and sData are scratch values that each row overwrites before use. The page is
    ''' built in modWDesignSettingsHTML's sBodyText, where the women's sections called here append too.
    ''' </summary>
    Private sLabel, sData As String
    ''' <summary>
    ''' Relative path passed unchanged to InsertHTMLHeadHTML; it is not joined to gsSystemPath here,
    ''' unlike the output paths below.
    ''' </summary>
    Private ReadOnly sCssFile As String = "css\summary.css"

    ''' <summary>
    ''' Rows appear on the page in the order of the calls below, so moving a call moves its section.
    ''' The garment sections must run after the units row and before SeamsAndEaseHTML to keep that
    ''' layout.
    ''' </summary>
    Public Sub HTMLDesignSettingsMen()
        ' Clearing first keeps a second summary from being appended to the end of the previous
        ' one, because every section routine appends to this same string.
        sBodyText = ""
        InsertHTMLHeadHTML("", sCssFile, sBodyText)
        ' If StyleName is empty the heading reads just "Style Summary: ".
        InsertTableHeadingHTML("Style Summary: " & udtStyle.StyleName, gsBlueDivider, "2", sBodyText)

        sLabel = "Chart:"
        sData = udtMeas.ChartName
        InsertTextWithLabel(sLabel, sData, sBodyText)

        sLabel = "Program:"
        sData = "zalvaNia"
        InsertTextWithLabel(sLabel, sData, sBodyText)

        sLabel = "Units:"
        ' Only 0 and 1 are mapped. Any other iUnits value leaves sData as it was, so the Units row
        ' would repeat "zalvaNia".
        Select Case udtGlobal.iUnits
            Case 0
                sData = "Inches"
            Case 1
                sData = "Centimeters"
        End Select
        InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Write out style and design settings
        Select Case giGarmentType
            Case 2, 4   ' shirts, blouses
                ShirtDesignSettingsHTML()
                If udtStyle.SleeveStyle > 0 Then
                    SleeveDesignSettingsHTML()
                End If
                If udtStyle.CollarStyle > 0 Then
                    CollarDesignSettingsHTML()
                End If
                ' One pocket section covers both pockets, and it is added when either the upper or
                ' the lower pocket setting is above zero. Pants use the same routine.
                If udtStyle.UPocket > 0 Or udtStyle.LPocket > 0 Then
                    PocketDesignSettingsHTML()
                End If
                If udtStyle.HemlineTreatment > 0 Then
                    HemlineTreatmentSettingsHTML()
                End If
            Case 6    ' pants
                PantsDesignSettingsHTML()
                If udtStyle.UPocket > 0 Or udtStyle.LPocket > 0 Then
                    PocketDesignSettingsHTML()
                End If
                If udtStyle.PantsHemline > 0 Then
                    PantsHemlineSettingsHTML()
                End If
        End Select

        ' These run for every garment type, after any garment sections, so their rows always come
        ' after the style rows.
        SeamsAndEaseHTML()      ' print seams and ease settings
        PrintSummaryMeasurementsHTML()      ' print the body measurements

        ' The divider is added only when at least one text is present. For example, an empty
        ' Description with Notes "x" gives the divider followed by the Notes block alone.
        If udtStyle.Description <> "" Or udtStyle.Notes <> "" Then

            ' Draw a line before description and notes
            InsertImageDivider()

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

        ' Style pictures are added unconditionally, whereas tech drawings and measurement photos
        ' below depend on conditions.
        LoadStylePics(sBodyText)        ' load style pictures

        Select Case gsFormFlag
            Case "frmPrint", "frmSave"  ' only add these color images when printing or creating style set
                LoadTechDrawings(sBodyText)
        End Select

        ' One non-empty photo field is enough, so LoadMeasPics is called if any of the three is
        ' set.
        If udtMeas.Photo1 <> "" Or udtMeas.Photo2 <> "" Or udtMeas.Photo3 <> "" Then      ' if a pic was included, insert it
            LoadMeasPics(sBodyText)
        End If

        ' The closing tag is appended before the footer and EndHTMLDoc, so the footer lands after
        ' the table.
        sBodyText = sBodyText & "</table>" & vbCrLf      ' end of main table

        InsertHelpFooterHTML(sBodyText)
        EndHTMLDoc(sBodyText)

        ' Flags 3 and 4 write a file named after StyleName in the Summaries folder. Any other
        ' value overwrites the single Summary.html. StreamWriter does not create missing folders,
        ' so either folder must already exist, or the constructor throws.
        Select Case giPrintSaveFlag
            Case 3, 4           ' change to summaries folder when creating infosheet
                ' False means overwrite, not append, so rebuilding a style's summary replaces its
                ' file. Using closes the writer, which flushes the text even if WriteLine throws.
                Using outfile As New StreamWriter(gsSystemPath & "\Summaries\" & udtStyle.StyleName & ".html", False)
                    outfile.WriteLine(sBodyText)
                End Using
            Case Else
                Using outfile As New StreamWriter(gsSystemPath & "\Contents\HTML\Summary.html", False)
                    outfile.WriteLine(sBodyText)
                End Using
        End Select

    End Sub

    ''' <summary>
    ''' Appends the shirt rows under a "Style" tab heading. Most length rows follow one pattern:
    ''' setting × dUnits, rounded to RoundUnits decimals, then formatted with the current culture's
    ''' decimal separator.
    ''' </summary>
    Private Sub ShirtDesignSettingsHTML()

        ' Style factors
        sLabel = "Style"
        InsertTabHeading(sLabel, sBodyText)
        sLabel = "Garment Type:"
        sData = "Shirt"
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Style:"
        sData = udtStyle.StyleName
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Stretch Type:"
        sData = udtStyleText.StretchFactor
        InsertTextWithLabel(sLabel, sData, sBodyText)
        ' Exact, whole-name comparisons, so only a style named exactly Kimono, Dolman or Peplum
        ' gets these extra rows.
        If udtStyle.StyleName = "Kimono" Or udtStyle.StyleName = "Dolman" Then
            sLabel = "Kimono/Dolman Style:"
            sData = udtStyleText.KimonoStyle
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtStyle.StyleName = "Peplum" Then
            sLabel = "Peplum Style:"
            sData = udtStyleText.PeplumStyle
            InsertTextWithLabel(sLabel, sData, sBodyText)
            If udtStyle.BeltedFront = True Then
                sLabel = "Belted Front:"
                sData = "Yes"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
            If udtStyle.BeltedBack = True Then
                sLabel = "Belted Back:"
                sData = "Yes"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
            ' The belt style and width rows are written once whenever either side is belted, even
            ' though front and back each get their own Yes row above.
            If udtStyle.BeltedFront = True Or udtStyle.BeltedBack = True Then
                sLabel = "Belt Style:"
                sData = udtStyleText.MidriffStyle
                InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Belt Width:"
                sData = Math.Round(udtSetting.KickPleatHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

        ' Waistline settings
        sLabel = "Closure:"             ' if closure exists
        sData = udtStyleText.UClosure
        InsertTextWithLabel(sLabel, sData, sBodyText)

        Select Case udtStyle.UClosure
            Case 1, 2, 7                          ' if closure is buttons
                sLabel = "Button Size:"
                ' Math.Round rounds halves to even by default. With ButtonWidth 0.625, dUnits 2.54
                ' and RoundUnits 1, 1.5875 becomes "1.6". With dUnits 1 and RoundUnits 1, 0.25
                ' becomes "0.2", not "0.3".
                sData = Math.Round(udtSetting.ButtonWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Neckline Settings
        sLabel = "Front Neckline:"
        sData = udtStyleText.FNeckline
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Back Neckline:"
        sData = udtStyleText.BNeckline
        InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Listed values add a depth row, and the second Case adds nothing on purpose. A value in
        ' neither list, such as 0, also adds no depth row.
        Select Case udtStyle.FNeckline                     ' show the front neckline depth
            Case 1, 2, 3, 6, 11, 12, 14, 16, 17, 33
                sLabel = "Front Neckline Depth:"
                sData = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
            Case 4, 5, 7, 8, 9, 10, 13, 15      ' no dimension needed
        End Select

        ' Values outside this list add no back depth row. Unlike the front, there is no explicit
        ' empty Case.
        Select Case udtStyle.BNeckline                     ' show the back neckline depth
            Case 1, 2, 3, 5, 6, 11, 12, 13, 14
                sLabel = "Back Neckline Depth:"
                sData = Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Width and point rows are written whatever neckline was chosen, ahead of the rows
        ' GetNeckShapeHTML adds.
        sLabel = "Neckline Width:"
        sData = Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Neckline Point:"
        sData = Math.Round(udtSetting.NeckPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)

        GetNeckShapeHTML()

        ' Front and Back Darts
        sLabel = "Front Darts:"
        sData = udtStyleText.FDarts
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Back Darts:"
        sData = udtStyleText.BDarts
        InsertTextWithLabel(sLabel, sData, sBodyText)
        ' The counts are written as plain integers with no unit scaling. The dart length rows
        ' below are written even when a count is 0.
        sLabel = "Front Torso Darts:"
        sData = udtStyle.NumFTorsoDarts.ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Back Torso Darts:"
        sData = udtStyle.NumBTorsoDarts.ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Upper Front Dart Length:"
        sData = Math.Round(udtSetting.UFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Upper Back Dart Length:"
        sData = Math.Round(udtSetting.UBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Lower Front Dart Length:"
        sData = Math.Round(udtSetting.LFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Lower Back Dart Length:"
        sData = Math.Round(udtSetting.LBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Back Shoulder Dart Length:"
        sData = Math.Round(udtSetting.BShoulderDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Only FDarts 1 adds the shoulder dart position; other values add nothing.
        Select Case udtStyle.FDarts
            Case 1                                                 ' if shoulder dart
                sLabel = "Shoulder Dart Position:"
                sData = Math.Round(udtSetting.ShoulderDartPos * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        sLabel = "First Front Torso Dart Position:"
        sData = Math.Round(udtSetting.FTorsoDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "First Back Torso Dart Position:"
        sData = Math.Round(udtSetting.BTorsoDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Armhole and sideseam
        sLabel = "Armhole Depth:"
        sData = Math.Round(udtSetting.ArmDropSetting * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Sideseam Move:"
        sData = Math.Round(udtSetting.SideArmPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Shoulder length and height
        sLabel = "Cf/Extension:"
        sData = Math.Round(udtSetting.CfExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Cb/Extension"
        sData = Math.Round(udtSetting.CbExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Shoulder Height:"
        sData = Math.Round(udtSetting.ShoulderHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Shoulder Length:"
        sData = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)

        sLabel = "Shoulder Point:"
        sData = Math.Round(udtSetting.ShoulderPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Cb length
        If udtStyle.HemlineTreatment > 0 And udtStyle.HemlineTreatment <> 6 Then        ' hem tape adds to finished length
            ' The ruffle width is added with its fractions kept; FinLength 20 and RuffleWidth 1.5
            ' give 21.5. Hemline treatment 6 and 0 leave the ruffle width out.
            dFinLength = udtSetting.FinLength + udtSetting.RuffleWidth
        Else
            dFinLength = udtSetting.FinLength
        End If
        sLabel = "Finished Cb/Hem Length:"
        ' This row is cast to a whole number instead of being rounded to RoundUnits like the other
        ' rows. With dFinLength 22, Cb 17.25 and dUnits 1, the value (22 + 17.25) × 1 = 39.25
        ' shows as 39.
        sData = CInt((dFinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Other variations
        sLabel = "Waist Fit:"
        sData = udtStyleText.WaistFit
        InsertTextWithLabel(sLabel, sData, sBodyText)

        ' The sweep text row is always written. The numeric flare row appears later, only for
        ' sweep 2.
        sLabel = "Hemline Sweep:"
        sData = udtStyleText.HemlineSweep
        InsertTextWithLabel(sLabel, sData, sBodyText)

        sLabel = "Hemline Shape:"
        sData = udtStyleText.HemShape
        InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Pleats and flare
        ' show if box pleats at fronts or back
        If udtStyle.CFBoxPleat = True Then
            sLabel = "Center Front Box Pleat:"
            sData = "Yes"
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If
        If udtStyle.CbBoxPleat = True Then
            sLabel = "Center Back Box Pleat:"
            sData = "Yes"
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        If udtStyle.HemlineSweep = 2 Then        ' hemline flare
            sLabel = "Hemline Flare:"
            sData = Math.Round(udtSetting.HemFlare * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' If either yoke is set, both Yes/No rows and every yoke row are written. For example,
        ' FYoke True and BYoke False give Front Yes, Back No, and both yoke depths.
        If udtStyle.FYoke = True Or udtStyle.BYoke = True Then
            sLabel = "Front Yoke:"
            Select Case udtStyle.FYoke
                Case False
                    sData = "No"
                Case True
                    sData = "Yes"
            End Select
            InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Back Yoke:"
            Select Case udtStyle.BYoke
                Case False
                    sData = "No"
                Case True
                    sData = "Yes"
            End Select
            InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Yoke Seam:"
            sData = udtStyleText.YokeSeam
            InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Yoke Style:"
            sData = udtStyleText.YokeStyle
            InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Front Yoke Depth:"
            sData = Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Back Yoke Depth:"
            sData = Math.Round(udtSetting.BYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)
            sLabel = "Yoke Gathers:"
            sData = Math.Round(udtSetting.YokeGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Appends the pants rows under a "Style" tab heading. Many rows are turned off by exact
    ''' style-code matches in Select Case blocks, whose empty Case branches mean "write nothing for
    ''' these codes".
    ''' </summary>
    Private Sub PantsDesignSettingsHTML()

        sLabel = "Style"
        InsertTabHeading(sLabel, sBodyText)
        sLabel = "Garment Type:"
        sData = "Pants"
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Style:"
        sData = udtStyle.StyleName
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Waistline:"
        sData = udtStyleText.LWaistline
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Waist Fit:"
        sData = udtStyleText.WaistFit
        InsertTextWithLabel(sLabel, sData, sBodyText)
        If udtStyle.LClosure <> 0 Then
            sLabel = "Closure:"
            sData = udtStyleText.LClosure
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Only P1108-W leaves out the leg style row.
        If udtStyle.StyleName <> "P1108-W" Then
            sLabel = "Leg Style:"
            sData = udtStyleText.LegCut
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        If udtStyle.BeltLoops = True Then
            sLabel = "Belt Loops:"
            sData = "Yes"
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Show darts
        Select Case udtStyle.StyleName
            Case "P1101-W", "P1102-W", "P1110-W", "P1108-W", "P1109-W"
            Case Else
                sLabel = "Darts:"
                sData = udtStyleText.LDarts
                InsertTextWithLabel(sLabel, sData, sBodyText)
                ' This test compares the display text, not a numeric code, so it depends on LDarts
                ' holding exactly "Princess".
                If udtStyleText.LDarts <> "Princess" Then
                    sLabel = "Front Waist Darts:"
                    sData = udtStyle.NumFWaistDarts.ToString
                    InsertTextWithLabel(sLabel, sData, sBodyText)
                    sLabel = "Back Waist Darts:"
                    sData = udtStyle.NumBWaistDarts.ToString
                    InsertTextWithLabel(sLabel, sData, sBodyText)
                End If
        End Select

        ' Crotch shape rows come between the dart rows and the crotch cut row.
        GetCrotchShapeHTML()

        ' The outer and inner empty branches together skip the crotch cut for the same five codes
        ' as the dart block; every other style writes it.
        Select Case udtStyle.StyleName
            Case "P1101-W", "P1102-W", "P1110-W"
            Case Else
                Select Case udtStyle.StyleName
                    Case "P1108-W", "P1109-W"
                    Case Else
                        sLabel = "Crotch Cut:"
                        sData = udtStyleText.CrotchCut
                        InsertTextWithLabel(sLabel, sData, sBodyText)
                End Select
        End Select

        ' The Wild Cut row appears only when WildCut is True; nothing is written otherwise.
        If udtStyle.WildCut = True Then
            sLabel = "Back Crotch:"
            sData = "Wild Cut"
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        sLabel = "Pant Length:"
        sData = udtStyleText.PantLenOption
        InsertTextWithLabel(sLabel, sData, sBodyText)
        sLabel = "Inseam Length:"
        ' CInt rounds to a whole number with halves going to even: 30.5 gives 30 and 31.5 gives
        ' 32. With dUnits 2.54, 30 gives 76.2, shown as 76.
        sData = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
        InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Print detail settings if appropriate
        If udtStyle.PantLegStyle = 3 Then      ' hemline flare
            sLabel = "Hemline Flare:"
            sData = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)

        ElseIf udtStyle.PantLegStyle = 1 Or udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 5 Then   ' hem circumference
            ' P1108-W and P1109-W never show hem circumference, even with a matching leg style.
            Select Case udtStyle.StyleName
                Case "P1108-W", "P1109-W"
                Case Else
                    sLabel = "Hem Circumference:"
                    sData = Math.Round(udtSetting.PantHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    InsertTextWithLabel(sLabel, sData, sBodyText)
            End Select
        End If

        ' LWaist 1 adds the waistband width and 3, 4, 7 and 8 add the elastic width. Other values
        ' add neither.
        Select Case udtStyle.LWaist
            Case 1 ' Straight
                sLabel = "Waistband Width:"
                sData = Math.Round(udtSetting.WaistbandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
            Case 3, 4, 7, 8 ' elastic waistband
                sLabel = "Elastic Width:"
                sData = Math.Round(udtSetting.ElasticWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Same five-code exclusion as the dart block above, so the dart lengths and positions
        ' appear exactly when the dart text row does.
        Select Case udtStyle.StyleName
            Case "P1101-W", "P1102-W", "P1110-W", "P1108-W", "P1109-W"
            Case Else
                sLabel = "Front Dart Length:"
                sData = Math.Round(udtSetting.LFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Back Dart Length:"
                sData = Math.Round(udtSetting.LBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Front Dart Position:"
                sData = Math.Round(udtSetting.FDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Back Dart Position:"
                sData = Math.Round(udtSetting.BDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Each of the following optional rows needs a value strictly above zero. A zero or
        ' negative setting is left off the page rather than shown as 0.
        If udtSetting.SSMove > 0 Then
            sLabel = "Sideseam Movement:"
            sData = Math.Round(udtSetting.SSMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        If udtSetting.CfDrop > 0 Then
            sLabel = "Center Front Waist Drop:"
            sData = Math.Round(udtSetting.CfDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        If udtSetting.CbDrop > 0 Then
            sLabel = "Center Back Waist Drop:"
            sData = Math.Round(udtSetting.CbDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        If udtSetting.SsDrop > 0 Then
            sLabel = "Sideseam Waist Drop:"
            sData = Math.Round(udtSetting.SsDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        If udtSetting.FCrotchExt > 0 Then
            sLabel = "Front Crotch Extension:"
            sData = Math.Round(udtSetting.FCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        If udtSetting.BCrotchExt > 0 Then
            sLabel = "Back Crotch Extension:"
            sData = Math.Round(udtSetting.BCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        If udtSetting.HipShape > 0 Then
            sLabel = "Hip Shape:"
            sData = Math.Round(udtSetting.HipShape * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' The same five codes that skip darts also skip the waist circumference row.
        Select Case udtStyle.StyleName
            Case "P1101-W", "P1102-W", "P1110-W", "P1108-W", "P1109-W"
            Case Else
                sLabel = "Pant Waist Circumference:"
                sData = Math.Round(udtSetting.LowWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Knee rows are skipped for a different set of six codes, including P1103-W, P1106-W and
        ' P1107-W, which do get dart rows.
        Select Case udtStyle.StyleName
            Case "P1102-W", "P1106-W", "P1103-W", "P1107-W", "P1108-W", "P1109-W"
            Case Else
                sLabel = "Knee Width:"
                sData = Math.Round(udtSetting.KneeCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
                sLabel = "Knee Depth:"
                sData = Math.Round(udtSetting.KneeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Hip depth is skipped for four codes: P1102-W, P1106-W, P1108-W and P1109-W.
        Select Case udtStyle.StyleName
            Case "P1102-W", "P1106-W", "P1108-W", "P1109-W"
            Case Else
                sLabel = "Hip Depth:"
                sData = Math.Round(udtSetting.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Exact text match on the two pleat labels; any other dart text, including Princess, omits
        ' pleat width.
        If udtStyleText.LDarts = "Pleats" Or udtStyleText.LDarts = "Box Pleats" Then
            sLabel = "Pleat Width:"
            sData = Math.Round(udtSetting.PleatWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

        ' Only P1110-W gets this row. Like the inseam, it is shown as a whole number via CInt, not
        ' rounded to RoundUnits.
        If udtStyle.StyleName = "P1110-W" Then
            sLabel = "Panel Width:"
            sData = CInt(udtSetting.PantPanelWidth * udtGlobal.dUnits).ToString
            InsertTextWithLabel(sLabel, sData, sBodyText)
        End If

    End Sub

End Module
