Option Strict Off
Option Explicit On
Imports System.IO
''' <summary>
''' Every sub here reads and writes the module-level sLabel and sData and the page's sBodyText, so
''' output from one summary stays in sBodyText until InfantHTMLDesignSettings clears it at the
''' start of the next one.
''' </summary>
Module modInfantDesignSettingsHTML
	'******************************************************
	'*                                                    *
	'*    modInfantDesignSettingsHTML.bas                 *
	'*                                                    *
	'*    Purpose:    This module is used to output       *
	'*                #STYLE DESIGN# settings for         *
	'*                the #INFANTS# garment group.        *
	'*                                                    *
	'******************************************************
	
	'Following code will load the HTML Design Settings for the INFANT STYLE group
	'into sBodyText
	
	Dim iFinLength As Integer
	' The page is built in modWDesignSettingsHTML's sBodyText, where the women's sections called
	' here (pockets, measurements, neck and arm shapes) append their rows too.
    Dim sLabel As String
    Dim sData As String
    ReadOnly sCssFile As String = "css\summary.css"

    Friend Sub InfantHTMLDesignSettings()
        ' Clearing here stops a second summary from repeating the first one's rows.
        sBodyText = ""

        'Insert HTML Header data into sBodyText
        Call modHTML.InsertHTMLHeadHTML("", sCssFile, sBodyText)

        'Insert HTML Table Heading into sBodyText
        Call modHTML.InsertTableHeadingHTML("Style Summary: " & udtStyle.StyleName, gsBlueDivider, "2", sBodyText)

        'Insert Measurement Chart Name into sBodyText
        sLabel = "Chart:"
        sData = udtMeas.ChartName
        Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)

        'Insert Program Name into sBodyText
        sLabel = "Program:"
        sData = "zalvaNia"
        Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)

        'Insert Measurement System (units) into sBodyText
        sLabel = "Units:"
        Select Case udtGlobal.iUnits
            Case 0
                sData = "Inches"
            Case 1
                sData = "Centimeters"
        End Select
        Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)

        ' Any flag other than 0 or 1 adds no style section, but seams, ease, measurements and
        ' pictures are still written.
        Select Case giStyleFlag
            Case 0 'HTML Design Settings for INFANT STYLE GROUP
                Call InfantDesignSettingsHTML()
                'Insert Sleeve Design Settings into sBodyText if They are Present
                If udtStyle.SleeveStyle > 0 Then
                    Call InfantSleeveDesignSettingsHTML()
                End If
                'Insert Collar Design Settings into sBodyText if They are Present
                If udtStyle.CollarStyle > 0 Then
                    Call InfantCollarDesignSettingsHTML()
                End If
                'Insert Pocket Design Settings into sBodyText if They are Present
                If udtStyle.UPocket > 0 Or udtStyle.LPocket > 0 Then
                    Call modWDesignSettingsHTML.PocketDesignSettingsHTML()
                End If
                'Insert Hemline Design Settings into sBodyText if They are Present
                If udtStyle.HemlineTreatment > 0 Then
                    Call InfantHemlineTreatmentSettingsHTML()
                End If
            Case 1 'HTML Design Settings for INFANT ACCESSORY GROUP
                Call InfantAccessoryDesignSettings()
        End Select

        'Insert Seam and Ease Settings into sBodyText
        Call InfantSeamsAndEaseHTML()

        'Insert Design Measurements into sBodyText
        Call modWDesignSettingsHTML.PrintSummaryMeasurementsHTML()

        'Add style description and notes, if present, to summary printout
        If udtStyle.Description <> "" Or udtStyle.Notes <> "" Then
            If udtStyle.Description <> "" Then 'Use same labelling and formatting as in zalvaNia interface
                sLabel = "Style Description:"
                sData = udtStyle.Description
                Call modHelpHTML.InsertLabel(sLabel, sBodyText)
                Call modHelpHTML.InsertTextNotes(sData, sBodyText)
            End If
            If udtStyle.Notes <> "" Then 'Use same labelling and formatting as in zalvaNia interface
                sLabel = "Notes:"
                sData = udtStyle.Notes
                Call modHelpHTML.InsertLabel(sLabel, sBodyText)
                Call modHelpHTML.InsertTextNotes(sData, sBodyText)
            End If
        End If

        'Insert Style Pictures into the Summary
        modPrintImages.LoadStylePics(sBodyText)

        'Insert Style Technical Drawings into the Summary
        Select Case gsFormFlag
            ' Technical drawings are only added for the print and save forms; the style pictures
            ' above are always added.
            Case "frmPrint", "frmSave"
                modPrintImages.LoadTechDrawings(sBodyText)
        End Select

        'Insert Measurement Pictures into the Summary
        If udtMeas.Photo1 <> "" Or udtMeas.Photo2 <> "" Or udtMeas.Photo3 <> "" Then
            Call modPrintImages.LoadMeasPics(sBodyText)
        End If

        ' Closed after every row has been added and before the footer and document end, so no row
        ' may be appended after this point.
        sBodyText = sBodyText & "</table>" & vbNewLine
        Call modHelpHTML.InsertHelpFooterHTML(sBodyText)
        Call modHTML.EndHTMLDoc(sBodyText)

        Select Case giPrintSaveFlag
            Case 3, 4
                ' False overwrites any earlier summary saved under the same style name; the style
                ' name becomes the file name as it stands.
                Using sw As StreamWriter = New StreamWriter(gsSystemPath & "\Summaries\" & udtStyle.StyleName & ".html", False)
                    With sw
                        .WriteLine(sBodyText)
                    End With
                End Using
            Case Else
                ' Every other flag writes the same fixed file, so each preview replaces the last.
                Using sw As StreamWriter = New StreamWriter(gsSystemPath & "\Contents\HTML\Summary.html", False)
                    With sw
                        .WriteLine(sBodyText)
                    End With
                End Using
        End Select
    End Sub

	Friend Sub InfantDesignSettingsHTML()

        sLabel = "Style"
        Call modHelpHTML.InsertTabHeading(sLabel, sBodyText)

		'Insert Garment Type into sBodyText
		sLabel = "Garment Type:"
		sData = "Infants"
        Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)

		'Insert Style Type into sBodyText
		sLabel = "Style:"
		sData = udtStyle.StyleName
        Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)

		''Insert Fabric Stretch Type into sBodyText 03/04
		sLabel = "Stretch Type:"
		sData = udtStyleText.StretchFactor
        Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)

		' I1105-C is also in the pants list below, so it gets both the neckline rows and the
		' inseam and crotch rows.
		Select Case udtStyle.StyleName
			Case "Shirt", "Raglan", "Kimono", "Cape", "Bunting", "One Piece Dress", "Two Piece Dress", "Yoked Dress", "Sundress", "Crawler", "T1101-C", "T1112-C", "I1105-C"
				'Insert Style Closure and Button size into sBodyText
				sLabel = "Closure:"
				sData = udtStyleText.UClosure
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)

                'Added styles that can have buttons as lower front closures BR+017 06/09
                Select Case udtStyle.UClosure
                    Case 1, 2, 7
                        sLabel = "Button Size:"
                        ' Stored values are multiplied by dUnits and rounded to RoundUnits places.
                        ' Math.Round rounds halves to even, so with 1 place 2.25 shows as 2.2 and
                        ' 2.35 as 2.4.
                        sData = Math.Round(udtSetting.ButtonWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
                End Select

				'Insert Front Neckline Data into sBodyText
				sLabel = "Front Neckline:"
				sData = udtStyleText.FNeckline
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)

				'Check if Format needed for Neckline Depth value 06/04
				Select Case udtStyle.FNeckline
					Case 1, 2, 3, 5, 6
						sLabel = "Front Neckline Depth:"
						sData = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
				End Select

				'Insert Back Neckline Data into sBodyText
				sLabel = "Back Neckline Depth:"
				sData = Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
				sLabel = "Neckline Width:"
				sData = Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
				sLabel = "Neckline Point:"
				sData = Math.Round(udtSetting.NeckPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)

				'Insert Neckline Shape into sBodyText
                Call modWDesignSettingsHTML.GetNeckShapeHTML()

				If (udtStyle.StyleName = "Two Piece Dress") Then
					'Insert Style of Skirt sBodyText
					sLabel = "Skirt Style:"
					sData = udtStyleText.LStyle
                    Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)

					'Insert the Skirt Gathers sBodyText
					If (udtStyle.LStyle = 2) Then
						sLabel = "Skirt Gathers:"
						sData = Math.Round(udtSetting.SkirtGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
					End If
				End If

				'Insert Armhole Depth into sBodyText
				sLabel = "Armhole Depth:"
				sData = Math.Round(udtSetting.ArmDropSetting * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
			' Styles not listed skip closure, neckline, skirt and armhole rows, and go straight to
			' elastic width.
			Case Else
				'BR+035 Skip Closure and Button Size to prevent crash 03/05/2010
		End Select
		sLabel = "Elastic Width:"
		sData = Math.Round(udtSetting.ElasticWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
		Select Case udtStyle.StyleName
			' This list must match the one in InfantSeamsAndEaseHTML so the same styles get inseam
			' rows and crotch ease.
			Case "Pants", "Panel Pants", "Overalls", "I1104-C", "I1106-C", "I1105-C"
				'Insert Inseam into sBodyText
				sLabel = "Inseam Length:"
				sData = Math.Round(udtSetting.PantsFinLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)

				'Insert Front and Back Crotch Extensions into sBodyText
				sLabel = "Front Crotch Extension:"
				sData = Math.Round(udtSetting.FCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
				sLabel = "Back Crotch Extension:"
				sData = Math.Round(udtSetting.BCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
			Case Else
				'Insert Finished Length into sBodyText
				Dim dFinLength As Double
				If (udtStyle.HemlineTreatment > 0) Then
					' The ruffle width is added with its fractions kept; 10.4 + 1.3 gives 11.7.
					dFinLength = udtSetting.FinLength + udtSetting.RuffleWidth
				Else
					' FinLength is kept with its fractions, 10.4 staying 10.4.
					dFinLength = udtSetting.FinLength
				End If
				sLabel = "Finished Cb/Hem Length:"
				' Shown in whole units, not RoundUnits places; with a factor of 1, (12 + 8.6)
				' gives 20.6 and shows as 21.
				sData = CInt((dFinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
		End Select
		'Insert if Lapped Shoulder or Footie is desired into sBodyText
		If (udtStyle.LappedShoulder = True) Then
			sLabel = "Lapped Shoulder:"
			sData = "Yes"
            Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
		End If
		If (udtStyle.Footies = True) Then
			sLabel = "Footies:"
			sData = "Yes"
            Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
			sLabel = "Foot Length:"
			sData = Math.Round(udtSetting.FootLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
		End If

	End Sub

	Friend Sub InfantSleeveDesignSettingsHTML()

        'Determine sleeve length option
        Select Case udtStyle.SleeveLenOption
            ' This writes the text into udtStyleText; any other option value leaves the text from
            ' earlier.
            Case 1
                udtStyleText.SleeveLenOption = "Short"
            Case 2
                udtStyleText.SleeveLenOption = "Elbow"
            Case 3
                udtStyleText.SleeveLenOption = "Three Qtr"
            Case 4
                udtStyleText.SleeveLenOption = "Wrist"
        End Select

		' The caller already checks SleeveStyle, so this only matters when the sub is called from
		' somewhere else.
		If (udtStyle.SleeveStyle > 0) Then
			'Insert Sleeve Style into sBodyText
			sLabel = "Sleeves"
            Call modHelpHTML.InsertTabHeading(sLabel, sBodyText)
			sLabel = "Sleeve Style:"
			sData = udtStyleText.SleeveStyle
            Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)

			'Insert Underarm Location into sBodyText
			Select Case udtStyle.SleeveStyle
				Case 2, 21
					sLabel = "Sleeve Underarm Seam:"
					sData = udtStyleText.SleeveSeam
                    Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
			End Select

			'Insert Sleeve Length into sBodyText
			Select Case udtStyle.SleeveStyle
				' These sleeve styles get no Sleeve Length row.
				Case 4, 7, 25, 27, 31, 37
				Case Else
					sLabel = "Sleeve Length:"
					sData = udtStyleText.SleeveLenOption
                    Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
			End Select

			'Insert Sleeve Ease into sBodyText
			sLabel = "Sleeve Cap Ease:"
			' Cap ease is rounded to 2 places and not scaled by dUnits, unlike the other sleeve
			' values.
			sData = Math.Round(gdCapDiff, 2).ToString
            Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)


			'Insert Sleeve Underarm and Overarm length into sBodyText
			Select Case udtStyle.SleeveStyle
				Case 2, 8, 12, 20, 21, 22, 23 'BR+035 Ranges no longer in Designsillouette 03/05/2010 removed RGL/BOS 03/05/1010
					sLabel = "Sleeve Underarm Length:"
					sData = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
					sLabel = "Sleeve Overarm Length:"
					sData = Math.Round(gdSleeveOverarmLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
			End Select

			'Insert Sleeve Hem Circumference into sBodyText
			Select Case udtStyle.SleeveStyle
				Case 2, 3, 6, 8, 10, 11, 17, 21, 22, 23, 24
					sLabel = "Sleeve Hem Circumference:"
					sData = Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
			End Select

			'Insert Sleeve Cap Height Adjustment into sBodyText
			Select Case udtStyle.SleeveStyle
				Case 2, 3, 4, 6, 7, 11, 15, 16 'BR+035 Ranges no longer in Designsillouette 03/05/2010 removed RGL/BOS 03/05/1010
					sLabel = "Sleeve Cap Height Adj:"
					sData = Math.Round(udtSetting.SleeveCapHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
			End Select

			If (udtStyle.SleeveCuff > 0) Then
				'Insert Sleeve Cuff Data into sBodyText
				sLabel = "Sleeve Cuff:"
				sData = udtStyleText.SleeveCuff
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
				sLabel = "Sleeve Cuff Width:"
				sData = Math.Round(udtSetting.SleeveCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
				sLabel = "Sleeve Cuff Length:"
				sData = Math.Round(udtSetting.SleeveCuffLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
			End If

			'Insert Sleeve Shape into sBodyText
			Call modWDesignSettingsHTML.GetArmShapeHTML()
		End If

	End Sub

	Friend Sub InfantCollarDesignSettingsHTML()

		sLabel = "Collar"
        Call modHelpHTML.InsertTabHeading(sLabel, sBodyText)
		sLabel = "Collar Style:"
		sData = udtStyleText.CollarStyle
        Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
		sLabel = "Collar Width:"
		sData = Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)

	End Sub

	Friend Sub InfantHemlineTreatmentSettingsHTML()

		sLabel = "Hemline:"
		sData = udtStyleText.HemlineTreatment
        Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
		' From the main summary this is always true, since the caller only runs this sub when
		' HemlineTreatment is above 0.
		If (udtStyle.HemlineTreatment > 0) Then
			sLabel = "Ruffle Width:"
			sData = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
			' Gathers are only listed for treatment 1; the other treatments show ruffle width
			' only.
			If (udtStyle.HemlineTreatment = 1) Then 'BR+035 ' Correctly Formatted Units in all files 06/09/2010
				sLabel = "Ruffle Gathers:"
				sData = Math.Round(udtSetting.RuffleGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
			End If
		End If

	End Sub

	Friend Sub InfantAccessoryDesignSettings()

		'Insert Style into Design Settings
		sLabel = "Style:"
		sData = udtStyle.StyleName
        Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
		'Insert Accessory Length into Design Settings
		If (cmbALength.Enabled = True) Then
			sLabel = "Length:"
			sData = Math.Round(gdALength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
		End If
		'Insert Accessory Width into Design Settings
		If (cmbAWidth.Enabled = True) Then
			sLabel = "Width:"
			sData = Math.Round(gdAWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
		End If
		'Insert Accessory Depth into Design Settings
		If (cmbADepth.Enabled = True) Then
			sLabel = "Depth:"
			sData = Math.Round(gdADepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
		End If
		'Insert Accessory Height into Design Settings
		If (cmbAHeight.Enabled = True) Then
			sLabel = "Height:"
			sData = Math.Round(gdAHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
		End If
		'Insert Accessory Diameter into Design Settings
		If (cmbADiameter.Enabled = True) Then
			sLabel = "Diameter:"
			sData = Math.Round(gdADiameter * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
		End If
		'Insert Around Head Measurement into Design Settings BR+103 04/30/2010
		If (cmbAHead.Enabled = True) Then
			sLabel = "Around Head:"
			sData = Math.Round(gdAroundHead * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
            Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
		End If


	End Sub

	Friend Sub InfantSeamsAndEaseHTML()

        'Warning: English units on a metric-sized pattern will yield 0.3 rather than 0.375
		Dim dEnglishSeamAll As Double
		Select Case udtGlobal.iUnits
			Case 0 'Output Seam and hem allowance values to Screen in Inches
				'Insert Seam Allowance into sBodyText
				sLabel = "Seam Allowance:"
				' Inch seam allowance is written as stored, with no rounding or scaling.
				sData = udtSetting.SeamAll.ToString
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)

				'Insert Hem Allowance into sBodyText
				sLabel = "Hem Allowance:"
				' Inch hem allowance is rounded but not multiplied by dUnits.
				sData = Math.Round(udtSetting.HemWidth, udtGlobal.RoundUnits).ToString
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
			Case 1 'Output Seam and hem allowance values to Screen in Centimeters
				dEnglishSeamAll = udtSetting.SeamAll
				' Select Case on a Double matches exactly, so only the eighth-inch steps 0 to 1
				' have their own table entry; any other value, such as 0.3, falls to Case Else.
				Select Case dEnglishSeamAll
					Case 0.0
						dEnglishSeamAll = 0.0
					Case 0.125
						dEnglishSeamAll = 0.3
					Case 0.25
						dEnglishSeamAll = 0.6
					Case 0.375
						dEnglishSeamAll = 1.0
					Case 0.5
						dEnglishSeamAll = 1.3
					Case 0.625
						dEnglishSeamAll = 1.6
					Case 0.75
						dEnglishSeamAll = 2.0
					Case 0.875
						dEnglishSeamAll = 2.5
					Case 1.0
						dEnglishSeamAll = 3.0
					' Same value as the 0.625 entry.
					Case Else
						'38 * .125
						dEnglishSeamAll = 1.6
				End Select
				'Insert Seam Allowance into sBodyText
				sLabel = "Seam Allowance:"
				sData = dEnglishSeamAll.ToString
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)

				'Insert Hem Allowance into sBodyText
				sLabel = "Hem Allowance:"
				' Metric hem allowance is rounded to 3 places, not RoundUnits.
				sData = Math.Round(udtSetting.HemWidth * udtGlobal.dUnits, 3).ToString
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
		End Select

		'Insert Ease into sBodyText
		sLabel = "Ease:"
		sData = Math.Round(udtSetting.ChestEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
        Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)

		Select Case udtStyle.StyleName
			' Keep this list in line with the pants list in InfantDesignSettingsHTML.
			Case "Pants", "Panel Pants", "Overalls", "I1104-C", "I1106-C", "I1105-C"
				'Insert Crotch Ease into into sBodyText
				sLabel = "Crotch Ease:"
				sData = Math.Round(udtSetting.CrotchEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Call modHelpHTML.InsertTextWithLabel(sLabel, sData, sBodyText)
			Case Else
		End Select
	End Sub
End Module
