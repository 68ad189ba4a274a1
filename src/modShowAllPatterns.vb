' Prepares the CAD controls for the current garment and body type, and sends style patterns to the
' print control. LoadDrawingSymbolFiles sets display options on each control, empties CAD2 and
' CAD3, loads into both the symbol definition files the garment type needs, and then calls one
' drawing routine chosen by body type. PrintStyle saves the current drawing of frmPrint.CADAll to
' a file, prints it and deletes it. RePrintStyle prints an existing file with the same print
' settings plus the reprint flag. The routines read and change shared globals such as udtPrint,
' udtGlobal and the path variables.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET

Module modShowAllPatterns
	
	''' <summary>
	''' File names are built by appending straight onto gsDrawingsPath, so that value must already
	''' end with a path separator. For example, a value ending in "\Drawings\" gives
	''' "\Drawings\TopSymbols.las", while a value without the trailing separator would join the
	''' folder and file names into one wrong path.
	''' </summary>
	Friend Sub LoadDrawingSymbolFiles()
		'Purpose: Loads drawing symbol files into the CAD controls.
		'Parameters: none.
		'Returns: none.
		'Date Written: 8/18/95
		'Date Revised: 3/25/02
		'__________________________________________________________________________________
		Dim FileName As String
		
		' CAD1, CAD2 and CAD3 are used without a Nothing check, so they must exist before this
		' runs. Of these three, only CAD1 gets the shared text height; CAD2 and CAD3 keep whatever
		' text height they already have.
		CAD1.SetTextHeight(-1, udtText.TextHeight)
		CAD1.SetConstructionPoint(False)
		CAD1.SetPreviewMode(True)
		CAD1.ShowScrollBars(False)
		CAD1.SetHandlePoint(False)
		
		CAD2.SetConstructionPoint(False)
		CAD2.SetPreviewMode(True)
		CAD2.ShowScrollBars(False)
		CAD2.SetHandlePoint(False)
		
		CAD3.SetConstructionPoint(False)
		CAD3.SetPreviewMode(True)
		CAD3.ShowScrollBars(False)
		CAD3.SetHandlePoint(False)
		
		' The sleeve, collar and pocket controls are optional and are configured only when they
		' exist. When present, each gets the same text height and display settings as CAD1.
		If Not CADSleeve Is Nothing Then
			CADSleeve.SetTextHeight(-1, udtText.TextHeight)
			CADSleeve.SetConstructionPoint(False)
			CADSleeve.SetPreviewMode(True)
			CADSleeve.ShowScrollBars(False)
			CADSleeve.SetHandlePoint(False)
		End If
		
		If Not CADCollar Is Nothing Then
			CADCollar.SetTextHeight(-1, udtText.TextHeight)
			CADCollar.SetConstructionPoint(False)
			CADCollar.SetPreviewMode(True)
			CADCollar.ShowScrollBars(False)
			CADCollar.SetHandlePoint(False)
		End If
		
		If Not CADUPocket Is Nothing Then
			CADUPocket.SetTextHeight(-1, udtText.TextHeight)
			CADUPocket.SetConstructionPoint(False)
			CADUPocket.SetPreviewMode(True)
			CADUPocket.ShowScrollBars(False)
			CADUPocket.SetHandlePoint(False)
		End If
		
		If Not CADLPocket Is Nothing Then
			CADLPocket.SetTextHeight(-1, udtText.TextHeight)
			CADLPocket.SetConstructionPoint(False)
			CADLPocket.SetPreviewMode(True)
			CADLPocket.ShowScrollBars(False)
			CADLPocket.SetHandlePoint(False)
		End If
		
		'Remove all symbol definitions from the CAD control.
		Call CAD2.ClearDrawing()
		' The drawing is cleared and erased entities are purged before unused definitions are
		' unloaded. This way, definitions referenced by the previous drawing no longer count as
		' used, and they do not pile up across garment types.
		Call CAD2.PurgeErased()
		Call CAD2.UnloadUnusedSymbolDefinitions()
		
		Call CAD3.ClearDrawing()
		Call CAD3.PurgeErased()
		Call CAD3.UnloadUnusedSymbolDefinitions()
		
		' Only garment types 2, 3, 4, 5, 6, 8, 9, 10, 11 and 13 have a branch. Any other value,
		' such as 7 or 12, loads no symbol files and calls no drawing routine, so CAD2 and CAD3
		' are left empty.
		Select Case giGarmentType
			Case 2 'Blouse
				'Load symbol files.
				FileName = gsDrawingsPath & "TopSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "DartSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "NecklineSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "SleeveSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "PocketSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "SkirtSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "HemlineSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				
				' The symbol files are loaded into both controls before the drawing routine is
				' called, so their definitions are already present when it runs. BodyType 1 and 2
				' pick their own routine, and every other value falls to the Case Else routine.
				Select Case udtGlobal.BodyType
					Case 1
						'MISSES
						Call GetMShirtDrawing()
					Case 2
						'CHILDREN
						Call GetCBlouseDrawing()
					Case Else
						'WOMEN
						Call GetBlouseDrawing()
				End Select
				
			Case 3 'Dress
				'Load symbol files.
				FileName = gsDrawingsPath & "TopSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "DartSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "NecklineSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "SleeveSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "PocketSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "SkirtSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "HemlineSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				
				' Dress has no BodyType 1 branch, so a value of 1 falls to Case Else and gets
				' GetDressDrawing, the same routine as any value other than 2.
				Select Case udtGlobal.BodyType
					Case 2
						'CHILDREN
						Call GetCDressDrawing()
					Case Else
						'WOMEN
						Call GetDressDrawing()
				End Select
				
			Case 4 'Jacket
				'Load symbol files.
				FileName = gsDrawingsPath & "TopSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "DartSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "NecklineSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "SleeveSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "PocketSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "SkirtSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "HemlineSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				
				Select Case udtGlobal.BodyType
					Case 1
						'MISSES
						Call GetMJacketDrawing()
					Case 2
						'CHILDREN
						Call GetCJacketDrawing()
					Case Else
						'WOMEN
						Call GetJacketDrawing()
				End Select
				
			Case 5 'Jumpsuit
				'Load symbol files.
				FileName = gsDrawingsPath & "TopSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "DartSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				' Jumpsuit loads the pant and pant hemline files in place of the skirt and hemline
				' files that blouse, dress and jacket use.
				FileName = gsDrawingsPath & "PantSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "PantHemlines.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "NecklineSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "SleeveSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "PocketSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				
				Select Case udtGlobal.BodyType
					Case 1
						'MISSES
						Call GetMJumpsuitDrawing()
					Case 2
						'CHILDREN
						Call GetCJumpsuitDrawing()
					Case Else
						'WOMEN
						Call GetJumpsuitDrawing()
				End Select
				
			Case 6 'Pants
				'Load symbol files.
				FileName = gsDrawingsPath & "PantSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "DartSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "PantHemlines.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "PocketSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				
				Select Case udtGlobal.BodyType
					Case 1
						'MISSES
						Call GetMPantsDrawing()
					Case 2
						'CHILDREN
						Call GetCPantsDrawing()
					Case Else
						'WOMEN
						Call GetPantsDrawing()
				End Select
				
			Case 8 'Skirt
				'Load symbol files.
				FileName = gsDrawingsPath & "SkirtSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "DartSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "HemlineSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "PocketSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				
				' As with Dress, Skirt has no BodyType 1 branch, so a value of 1 ends up calling
				' GetSkirtDrawing.
				Select Case udtGlobal.BodyType
					Case 2
						'CHILDREN
						Call GetCSkirtDrawing()
					Case Else
						'WOMEN
						Call GetSkirtDrawing()
				End Select
				
			' Foundation does not look at BodyType at all; every body type gets
			' GetFoundationDrawing.
			Case 13 'Foundation
				'Load symbol files.
				FileName = gsDrawingsPath & "FoundationSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "BraSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "PantySymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				
				'INTIMATE APPAREL
				Call GetFoundationDrawing()
				
			Case 10 'Activewear
				'Load symbol files.
				FileName = gsDrawingsPath & "TopSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "DartSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "PantSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "PantHemlines.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "NecklineSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "SleeveSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "PocketSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "HemlineSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "PantySymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				
				' All three branches call the same routine, so for this garment type BodyType has
				' no effect on the drawing.
				Select Case udtGlobal.BodyType
					Case 1
						'MISSES
						Call GetActivewearDrawing()
					Case 2
						'CHILDREN
						Call GetActivewearDrawing()
					Case Else
						'WOMEN
						Call GetActivewearDrawing()
				End Select
				
			Case 11 'Swimwear
				'Load symbol files.
				FileName = gsDrawingsPath & "SwimwearSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "NecklineSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "PantySymbols.las"
				CAD2.LoadDXFDefs(FileName)
				CAD3.LoadDXFDefs(FileName)
				
				' Both branches call GetSwimwearDrawing, so BodyType does not change the result
				' here.
				Select Case udtGlobal.BodyType
					Case 2
						'CHILDREN
						Call GetSwimwearDrawing()
					Case Else
						'WOMEN
						Call GetSwimwearDrawing()
				End Select
				
			' Infants loads all seven files into CAD2 first and then the same seven into CAD3,
			' rather than pairing the loads as the other branches do. Unlike most branches, it
			' loads no dart file.
			Case 9 'Infants
				'Load symbol files.
				FileName = gsDrawingsPath & "TopSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "InfantSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "InfantAccessoriesSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "NecklineSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "SleeveSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "PocketSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "HemlineSymbols.las"
				CAD2.LoadDXFDefs(FileName)
				
				FileName = gsDrawingsPath & "TopSymbols.las"
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "InfantSymbols.las"
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "InfantAccessoriesSymbols.las"
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "NecklineSymbols.las"
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "SleeveSymbols.las"
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "PocketSymbols.las"
				CAD3.LoadDXFDefs(FileName)
				FileName = gsDrawingsPath & "HemlineSymbols.las"
				CAD3.LoadDXFDefs(FileName)
				
				'INFANTS.
				Call GetInfantsDrawing()
				
		End Select
	End Sub
	
    ''' <summary>
    ''' Outside retail mode, this routine only generates the print help HTML and prints nothing. In
    ''' retail mode, the drawing is saved to a file, printed from that file, and the file is then
    ''' deleted.
    ''' </summary>
    Friend Sub PrintStyle()
        'Purpose: Prints master patterns for order.
        'Parameters: none.
        'Returns: none.
        'Date Written: 4/23/04
        'Date Revised: 4/23/04
        '_________________________________________________________________________________________________________
        'Future Enhancements: none.
        'Revisions: optionally get piece order from user.
        '_________________________________________________________________________________________________________
        Dim FileName As String = ""


        'Prepare output.
        Call GeneratePrintScreenHelpHTML()

        If gbRetailMode Then
            'Write master patterns to reprint folder.
            With frmPrint.CADAll
                If (Not .IsDrawingEmpty()) Then
                    ' The file is named after the style. For example, a StyleName of "Blouse1"
                    ' gives gsSystemPath & "\Contents\Blouse1.epw", which SaveLAS then writes.
                    FileName = gsSystemPath & "\Contents\" & udtStyle.StyleName & ".epw"

                    Call .SaveLAS(FileName)
                Else
                    ' An empty drawing still reaches PrintFile, but with an empty file name.
                    FileName = ""
                End If

                ' The zero scale is written into the shared udtPrint rather than a local variable.
                ' A later RePrintStyle call passes udtPrint.PrintScale through as well, so it also
                ' gets 0 unless something else changes the value in between.
                udtPrint.PrintScale = 0

                .SetPrintHelpFile(gsSystemPath & "\Contents\HTML\PrintHelp.html")
                .SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\SE\") '(was FT)
                .SetPrintScale(udtPrint.PrintScale)
                .SetPrintAllToBlack(udtPrint.AllToBlack)
                .SetPrintLineWidth(udtPrint.LineWidth)
                .SetPrintSetup(True)
                .EnablePrintScale(True)
                .EnableTileSelect(True)
                .EnablePieceSelect(True)
                .SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)

                ' Every print option is set on CADAll before PrintFile is called, so this print
                ' uses these values.
                .PrintFile(FileName)
            End With
        End If

        ' FileName is non-empty only when SaveLAS ran. Kill is therefore never reached for an
        ' empty drawing or outside retail mode, nor when SaveLAS wrote no file. The saved file
        ' exists only for this print and is removed once PrintFile returns.
        If FileName <> "" AndAlso IO.File.Exists(FileName) Then
            Kill(FileName)
        End If
    End Sub

    ''' <summary>
    ''' Unlike PrintStyle, this routine does not save the drawing or reset the print scale. It
    ''' prints the named file as given, using the current udtPrint values.
    ''' </summary>
    Friend Sub RePrintStyle(ByVal sPrintFileName As String)
        'Purpose: Reprints a style in the print queue.
        'Parameters: sPrintFileName - name of style to print.
        'Returns: none.
        'Date Written: 6/8/98
        'Date Revised: 9/26/08 Enh 385 Need ability to reorder Show All Patterns printing and combine sizes on one print file
        '_________________________________________________________________________________________________________
        'Future Enhancements: none.
        'Revisions: none.
        '_________________________________________________________________________________________________________
        If gbRetailMode Then
            With frmPrint.CADAll
                ' These are the same settings PrintStyle applies, except that no help file is set.
                .SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\SE\") '(was FT)
                .SetPrintScale(udtPrint.PrintScale)
                .SetPrintAllToBlack(udtPrint.AllToBlack)
                .SetPrintLineWidth(udtPrint.LineWidth)
                .SetPrintSetup(True)
                .EnablePrintScale(True)
                .EnableTileSelect(True)
                .EnablePieceSelect(True)
                .SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                ' The reprint flag is the one setting that PrintStyle does not apply.
                .SetReprint(True)

                .PrintFile(sPrintFileName)
            End With
        End If

        ' KillTempFiles is called whether or not retail mode is on, so temporary files are cleared
        ' even when nothing was printed.
        Call KillTempFiles()
    End Sub
End Module
