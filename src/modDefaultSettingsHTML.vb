''' <summary>
''' Builds an HTML summary of the default drafting settings for one garment-settings code and writes
''' it to Contents\HTML\Defaults.html under gsSystemPath, overwriting any earlier copy.
''' DefaultSettingsHTML resets a module-level text buffer, adds a head and heading, then adds
''' label/value rows through InsertTextWithLabel. After that it closes the table and document and
''' saves the buffer. PrintArmShapeHTML and PrintCrotchShapeHTML add rows to the same buffer through
''' the shared sLabel and sData fields, so their output only lands in the file when they run between
''' the head and closing calls of DefaultSettingsHTML. A code that matches no case still produces a
''' valid page with only the chart row.
''' </summary>
Module modDefaultSettingsHTML

    ''' <summary>
    ''' Page text handed to every Insert and End helper; it reaches disk only at the end of
    ''' DefaultSettingsHTML, so it must hold the finished document by then.
    ''' </summary>
    Private sBodyText As String
    ''' <summary>
    ''' Scratch label and value reused for every row, including rows added by the two Print subs;
    ''' each row sets both fields just before its insert call.
    ''' </summary>
    Private sLabel As String
    Private sData As String
    ''' <summary>
    ''' Relative stylesheet path given to the head helper, so the page looks for it next to the HTML
    ''' folder's css subfolder.
    ''' </summary>
    Private ReadOnly sCssFile As String = "css\summary.css"

    ''' <summary>
    ''' Row order and content follow iGarmentSettings: 1 gets side points, armhole and neck rows; 2,
    ''' 3, 4, 5 and 7 add shoulder point, the full dart set and extensions; 6 and 8 get lower darts
    ''' and drops; 5 and 6 add crotch rows; 8 adds low waist and hip depth.
    ''' </summary>
    Friend Sub DefaultSettingsHTML(iGarmentSettings As Integer)

        ' The buffer is module-level and outlives each call, so clearing it keeps a second report
        ' from starting with the previous page.
        sBodyText = ""

        ' Write Html Head
        sBodyText = ""
        InsertHTMLHeadHTML("", sCssFile, sBodyText)

        ' Write Heading
        InsertTableHeadingHTML("Defaults Summary: " & udtStyle.StyleName, gsBlueDivider, "3", sBodyText)

        ' Chart
        sLabel = "Chart:"
        ' The chart row is written for every code, including codes no later case matches.
        sData = udtMeas.ChartName
        InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Side Seam Detail Points
        Select Case iGarmentSettings
            Case 1, 2, 3, 4, 5, 7
                'side arm
                sLabel = "Side Arm Point:"
                ' Each measurement is the stored value times dUnits, rounded to RoundUnits
                ' decimals; for example, stored 4 with dUnits 2.54 and RoundUnits 1 gives 10.16,
                ' which shows as 10.2. Math.Round's default midpoint rule is round-to-even, and
                ' ToString uses the current culture's decimal separator.
                sData = Math.Round(udtDefault.SideArmPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                'side waist
                sLabel = "Side Waist Point:"
                sData = Math.Round(udtDefault.SideWaistPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                'side hip
                sLabel = "Side Hip Point:"
                sData = Math.Round(udtDefault.SideHipPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' Top Detail Points
        Select Case iGarmentSettings
            ' Code 1 writes its neck rows here, right after arm shape, because the later neck
            ' block excludes 1; code 1 never gets a shoulder point.
            Case 1
                'armhole depth
                sLabel = "Armhole Depth:"
                sData = Math.Round(udtDefault.ArmDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                'arm shape
                PrintArmShapeHTML()

                'neck width
                sLabel = "Neck Width:"
                sData = Math.Round(udtDefault.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                'neck point
                sLabel = "Neck Point:"
                sData = Math.Round(udtDefault.NeckPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

            ' These codes show shoulder point in place of neck rows here; their neck rows come
            ' from the next block, so the order is armhole, shape, shoulder, neck.
            Case 2, 3, 4, 5, 7
                'armhole depth
                sLabel = "Armhole Depth:"
                sData = Math.Round(udtDefault.ArmDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                'arm shape
                PrintArmShapeHTML()

                'shoulder point
                sLabel = "Shoulder Point:"
                sData = Math.Round(udtDefault.ShoulderPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        'neck
        Select Case iGarmentSettings
            ' These neck rows match code 1's neck rows but are placed after the shoulder point for
            ' these codes.
            Case 2, 3, 4, 5, 7
                'neck width
                sLabel = "Neck Width:"
                sData = Math.Round(udtDefault.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                'neck point
                sLabel = "Neck Point:"
                sData = Math.Round(udtDefault.NeckPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        Select Case iGarmentSettings
            ' Upper-body codes get both upper and lower darts plus dart-point placement.
            Case 2, 3, 4, 5, 7
                'darts
                sLabel = "Upper Front Dart Length:"
                sData = Math.Round(udtDefault.UFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                sLabel = "Upper Back Dart Length:"
                sData = Math.Round(udtDefault.UBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                sLabel = "Lower Front Dart Length:"
                sData = Math.Round(udtDefault.LFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                sLabel = "Lower Back Dart Length:"
                sData = Math.Round(udtDefault.LBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                sLabel = "Back Shoulder Dart Length:"
                sData = Math.Round(udtDefault.BShoulderDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                sLabel = "Dart Override:"
                sData = Math.Round(udtDefault.DartOverride * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                ' The label differs from the field name: BustDepth is shown as the vertical dart
                ' point and BustApex as the horizontal one.
                sLabel = "Dart Point Vertical:"
                sData = Math.Round(udtDefault.BustDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                sLabel = "Dart Point Horizontal:"
                sData = Math.Round(udtDefault.BustApex * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                sLabel = "Back Torso Dart Position:"
                sData = Math.Round(udtDefault.BTorsoDartPos * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                InsertTextWithLabel(sLabel, sData, sBodyText)

            ' Codes 6 and 8 get only lower darts, plus waist dart positions and the side and
            ' center drop values.
            Case 6, 8
                'dart lengths
                sLabel = "Lower Front Dart Length:"
                sData = Math.Round(udtDefault.LFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                sLabel = "Lower Back Dart Length:"
                sData = Math.Round(udtDefault.LBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                'waist dart positions
                sLabel = "Front Dart Position:"
                sData = Math.Round(udtDefault.FDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                InsertTextWithLabel(sLabel, sData, sBodyText)

                sLabel = "Back Dart Position:"
                sData = Math.Round(udtDefault.BDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                InsertTextWithLabel(sLabel, sData, sBodyText)

                'sideseam adjust
                sLabel = "Sideseam Movement:"
                sData = Math.Round(udtDefault.SSMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                sLabel = "Center Front Drop:"
                sData = Math.Round(udtDefault.CfDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                InsertTextWithLabel(sLabel, sData, sBodyText)

                sLabel = "Center Back Drop:"
                sData = Math.Round(udtDefault.CbDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                sLabel = "Sideseam Drop:"
                sData = Math.Round(udtDefault.SsDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

        End Select

        'lower waist settings
        Select Case iGarmentSettings
            ' Code 5 already wrote upper-body rows above, so its page combines those with these
            ' crotch and waist rows.
            Case 5, 6
                'crotch extension
                sLabel = "Front Crotch Extension:"
                sData = Math.Round(udtDefault.FCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                sLabel = "Back Crotch Extension:"
                sData = Math.Round(udtDefault.BCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                'low waist
                sLabel = "Pant Waist Circumference:"
                sData = Math.Round(udtDefault.LowWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                'hip depth
                sLabel = "Hip Depth:"
                sData = Math.Round(udtDefault.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                'wild cut
                If udtStyle.WildCut Then
                    ' This row appears only when the style's WildCut flag is set; otherwise no
                    ' back crotch row is written at all.
                    sLabel = "Back Crotch:"
                    sData = "Wild Cut"
                    InsertTextWithLabel(sLabel, sData, sBodyText)
                End If

                ' Crotch shape rows follow the optional wild-cut row and may add nothing if all
                ' four shape values are zero.
                PrintCrotchShapeHTML()
            ' Code 8 shows low waist and hip depth under a different waist label and gets no
            ' crotch rows.
            Case 8
                'low waist
                sLabel = "Low Waist Circumference:"
                sData = Math.Round(udtDefault.LowWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                'hip depth
                sLabel = "Hip Depth:"
                sData = Math.Round(udtDefault.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

        End Select

        Select Case iGarmentSettings
            ' Every code except 1 and 6 gets the center extensions.
            Case 2, 3, 4, 5, 7, 8
                'center extensions
                sLabel = "Center Front Extension:"
                sData = Math.Round(udtDefault.CfExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)

                sLabel = "Center Back Extension:"
                sData = Math.Round(udtDefault.CbExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                InsertTextWithLabel(sLabel, sData, sBodyText)
        End Select

        ' The table must be closed before the document, and both calls must come after the last
        ' row.
        EndHTMLTableHTML(sBodyText)
        EndHTMLDoc(sBodyText)

        'open file
        Using sw As New IO.StreamWriter(gsSystemPath & "\Contents\HTML\Defaults.html", False)
            ' Append is False, so the file is replaced on each run. Using closes the file even if
            ' the write throws, and IO errors are not caught here.
            sw.WriteLine(sBodyText)
        End Using

    End Sub

    ''' <summary>
    ''' Adds up to four rows, one for each non-zero armhole value; zero values are skipped. The sign
    ''' picks the direction word, but the count keeps its sign, so -3 front chest level gives "Front
    ''' Armhole Shape Down:" with "-3 clicks".
    ''' </summary>
    Friend Sub PrintArmShapeHTML()

        'front armhole shape
        If udtDefault.FChestLevel <> 0 Then
            If udtDefault.FChestLevel > 0 Then
                sLabel = "Front Armhole Shape Up:"
                ' String concatenation with & formats the number with current-culture rules.
                sData = udtDefault.FChestLevel & " clicks"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Front Armhole Shape Down:"
                sData = udtDefault.FChestLevel & " clicks"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

        ' For the front, a positive width is labelled Left and a negative width Right.
        If udtDefault.FChestWidth <> 0 Then
            If udtDefault.FChestWidth > 0 Then
                sLabel = "Front Armhole Shape Left:"
                sData = udtDefault.FChestWidth & " clicks"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Front Armhole Shape Right:"
                sData = udtDefault.FChestWidth & " clicks"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

        'back armhole shape
        If udtDefault.BChestLevel <> 0 Then
            If udtDefault.BChestLevel > 0 Then
                sLabel = "Back Armhole Shape Up:"
                sData = udtDefault.BChestLevel & " clicks"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Back Armhole Shape Down:"
                sData = udtDefault.BChestLevel & " clicks"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

        ' The back width uses the opposite mapping from the front: positive is Right and negative
        ' is Left.
        If udtDefault.BChestWidth <> 0 Then
            If udtDefault.BChestWidth > 0 Then
                sLabel = "Back Armhole Shape Right:"
                sData = udtDefault.BChestWidth & " clicks"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Back Armhole Shape Left:"
                sData = udtDefault.BChestWidth & " clicks"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Uses the same pattern as PrintArmShapeHTML for crotch height and width. Zero values are
    ''' skipped, and the sign picks the direction word while the count keeps its sign.
    ''' </summary>
    Friend Sub PrintCrotchShapeHTML()

        'front crotch shape
        If udtDefault.FCrotchHeight <> 0 Then
            If udtDefault.FCrotchHeight > 0 Then
                sLabel = "Front Crotch Shape Up:"
                sData = udtDefault.FCrotchHeight & " clicks"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Front Crotch Shape Down:"
                sData = udtDefault.FCrotchHeight & " clicks"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

        ' For the front, a positive crotch width is Left and a negative one is Right.
        If udtDefault.FCrotchWidth <> 0 Then
            If udtDefault.FCrotchWidth > 0 Then
                sLabel = "Front Crotch Shape Left:"
                sData = udtDefault.FCrotchWidth & " clicks"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Front Crotch Shape Right:"
                sData = udtDefault.FCrotchWidth & " clicks"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

        'back crotch shape
        If udtDefault.BCrotchHeight <> 0 Then
            If udtDefault.BCrotchHeight > 0 Then
                sLabel = "Back Crotch Shape Up:"
                sData = udtDefault.BCrotchHeight & " clicks"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Back Crotch Shape Down:"
                sData = udtDefault.BCrotchHeight & " clicks"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

        ' As with the armhole, the back crotch width uses the mirrored mapping: positive is Right
        ' and negative is Left.
        If udtDefault.BCrotchWidth <> 0 Then
            If udtDefault.BCrotchWidth > 0 Then
                sLabel = "Back Crotch Shape Right:"
                sData = udtDefault.BCrotchWidth & " clicks"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            Else
                sLabel = "Back Crotch Shape Left:"
                sData = udtDefault.BCrotchWidth & " clicks"
                InsertTextWithLabel(sLabel, sData, sBodyText)
            End If
        End If

    End Sub

End Module
