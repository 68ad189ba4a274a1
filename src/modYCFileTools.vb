' Prints, reprints, saves and groups the layout in the shared gActiveCAD control, and closes the
' program. Printing and saving both write the drawing to a .las file through SaveLAS, and printing
' configures the control from udtPrint before handing it that file. SaveYCFile clears
' gbDrawingHasChanged only when the save succeeds, and ExitApplication reads that flag after
' saving to decide whether to stay open. Several routines finish by resetting glCurrUserTool to 0.
Imports System.IO

Module modYCFileTools
    Private sMsg As String
    Private iResponse As Integer

    ''' <summary>
    ''' Help HTML is regenerated before the retail check, so it runs in evaluation mode too. The
    ''' drawing is saved to Contents\&lt;StyleName&gt;_Layout.las and printed from that file, which
    ''' is deleted afterwards; when the drawing is empty no file is named, so nothing is printed or
    ''' deleted.
    ''' </summary>
    Friend Sub PrintCurrentDrawing()
        Dim bSuccess As Boolean
        Dim sPrintFileName As String = ""

        GeneratePrintScreenHelpHTML()   '-- Update print screen help html

        If gbRetailMode Then
            '-- ok to proceed
        Else
            sMsg = "This program is running in evaluation mode.  Printing patterns has been disabled."
            CustomBox(sMsg, 1)
            Return
        End If

        If gActiveCAD.IsDrawingEmpty Then   '-- Return if no data
        Else
            sMsg = "Print yardage requirements on layout?"
            iResponse = CustomBox(sMsg, 2)
            Select Case iResponse
                Case 2
                    '--  Update yardage text
                    CurrentLength()
                    AddYardageText()
            End Select

            sMsg = "Print fabric rectangle on layout?"
            iResponse = CustomBox(sMsg, 2)
            ' A response of 1 erases the fabric outline from the active drawing itself, before the
            ' snapshot is saved.
            Select Case iResponse
                Case 2
                    '--  Do nothing
                Case 1
                    '--  Remove fabric outline rectangle
                    EraseWalls()
            End Select
            gActiveCAD.ZoomAllTool()

            sPrintFileName = gsSystemPath & "\Contents\" & udtStyle.StyleName & "_Layout.las"
            bSuccess = gActiveCAD.SaveLAS(sPrintFileName)

            With udtPrint
                ' Print scale is forced to 0 on every print, whatever udtPrint held before.
                .PrintScale = 0
            End With


            ' The control is configured and asked to print only if SaveLAS reported success; a
            ' failed save prints nothing but still reaches the cleanup below.
            If bSuccess Then
                gActiveCAD.SetPrintScale(udtPrint.PrintScale)
                gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
                gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)
                gActiveCAD.SetPrintHelpFile(gsSystemPath & "\Help\PrintHelp.html")
                gActiveCAD.SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\YC\")

                gActiveCAD.SetPrintSetup(True)
                gActiveCAD.EnablePrintScale(True)
                gActiveCAD.EnableTileSelect(True)
                gActiveCAD.EnablePieceSelect(True)
                gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                gActiveCAD.PrintFile(sPrintFileName)
            End If
        End If

        If sPrintFileName <> "" AndAlso File.Exists(sPrintFileName) Then
            Kill(sPrintFileName)
        End If

        glCurrUserTool = 0
    End Sub

    ''' <summary>
    ''' Prints an existing file passed in, with the same settings as PrintCurrentDrawing but with
    ''' reprint mode on, no help file and no temporary copy; outside retail mode it does nothing and
    ''' shows no message.
    ''' </summary>
    Friend Sub RePrintYCStyle(ByVal sPrintFileName As String)
        GeneratePrintScreenHelpHTML()   '-- Update print screen help html

        udtPrint.PrintScale = 0

        If gbRetailMode Then
            gActiveCAD.SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\YC\")
            gActiveCAD.SetPrintScale(udtPrint.PrintScale)
            gActiveCAD.SetPrintAllToBlack(udtPrint.AllToBlack)
            gActiveCAD.SetPrintLineWidth(udtPrint.LineWidth)

            gActiveCAD.SetPrintSetup(True)
            gActiveCAD.EnablePrintScale(True)
            gActiveCAD.EnableTileSelect(True)
            gActiveCAD.EnablePieceSelect(True)
            gActiveCAD.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
            gActiveCAD.SetReprint(True)
            gActiveCAD.PrintFile(sPrintFileName)
        Else
            '-- retail mode is not on
        End If
    End Sub

    ''' <summary>
    ''' End terminates the program at once. Outside retail mode, or with an empty or unchanged
    ''' drawing, settings are saved and the program ends. With unsaved changes, response 2 saves,
    ''' response 1 ends without saving, and any other response cancels and returns with bStay True.
    ''' </summary>
    Friend Sub ExitApplication()
        Dim bRetback, bYes, bStay As Boolean

        bRetback = gbRetailMode
        bYes = True

        Try
            Select Case bRetback
                Case False
                    UpdateSettings()
                    End
                Case bYes
                    If gActiveCAD.IsDrawingEmpty Then
                        UpdateSettings()
                        End
                    Else
                        If gbDrawingHasChanged Then
                            sMsg = "Save layout before closing?"
                            iResponse = CustomBox(sMsg, 3)
                            Select Case iResponse
                                Case 2
                                    gActiveCAD.PurgeErased()
                                    gActiveCAD.UnloadUnusedSymbolDefinitions()
                                    SaveYCFile()
                                    ' SaveYCFile clears gbDrawingHasChanged only on success, so a
                                    ' failed save keeps bStay True and the program open; after a
                                    ' successful save the Finally block ends it.
                                    bStay = gbDrawingHasChanged
                                Case 1
                                    UpdateSettings()
                                    End
                                Case Else
                                    glCurrUserTool = 0
                                    bStay = True
                                    Return
                            End Select
                        Else
                            UpdateSettings()
                            End
                        End If
                    End If
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        Finally
            ' bStay starts False, so an exception, logged without a dialog, also ends the program.
            If Not bStay Then
                End
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deselects everything, then walks every entity with First and Next, returning True at the
    ''' first valid entity of kind 14 and False if none is found.
    ''' </summary>
    Friend Function CheckBlocks() As Boolean
        Dim bRetback, bYes As Boolean
        Dim lItem As Long = -1
        Dim lKind As Long

        bYes = False

        gActiveCAD.DeSelectAll()

        '-- Looking for symbols (created from combined lines)...
        bRetback = gActiveCAD.First(lItem)
        Do While bRetback
            lKind = gActiveCAD.GetKind(lItem)
            If gActiveCAD.IsValid(lItem) Then
                Select Case lKind
                    Case 14
                        bYes = True
                        Exit Do
                End Select
            End If
            bRetback = gActiveCAD.Next(lItem)
        Loop

        Return bYes
    End Function

    ''' <summary>
    ''' Groups the current selection into a symbol under a fresh unique name, after SetLayer(-1, 0);
    ''' with nothing selected no symbol is made. Unless an exception is raised, selection, command
    ''' and tool are then cleared and glCurrUserTool reset.
    ''' </summary>
    Friend Sub CreateLayoutBlocks()
        Dim bChecker As Boolean
        Dim sSymbolName As String

        Try
            sSymbolName = gActiveCAD.GetNewUniqueSymbolName()
            '-- Attach symbol name to drawing object
            If gActiveCAD.IsAnythingSelected Then
                gActiveCAD.SetLayer(-1, 0)
                bChecker = gActiveCAD.SymbolCreateAutoRefPoint(sSymbolName)
                If bChecker = False Then
                    sMsg = "Objects were not grouped.  Please try again."
                    CustomBox(sMsg, 1)
                    glCurrUserTool = 0
                Else
                    gActiveCAD.RedrawTool()
                End If
            End If
            gActiveCAD.DeSelectAll()
            gActiveCAD.ClearCommand()
            gActiveCAD.AbortTool()
            glCurrUserTool = 0
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub SaveYCFile()
        Dim bChecker As Boolean
        Dim sSaveLayout As String

        CurrentLength()         '-- Update yardage information
        AddYardageText()        '-- Update text object

        gActiveCAD.ZoomAllTool()
        gActiveCAD.RedrawTool()

        '-- Assign layout name
        sSaveLayout = udtGlobal.LayoutName
        ' The extension is stripped, then a layout opened from disk keeps its name while a new one
        ' gets the fabric width appended, e.g. LayoutName Shirt.lyt with FWidth 45 saves as
        ' Shirt_45.lyt.
        sSaveLayout = GetFileNameWithoutExtension(sSaveLayout)
        If udtLayout.OpenedExisting Then
            '-- Process for renaming existing layout...
            sSaveLayout = sSaveLayout & ".lyt"
        Else
            '-- Process for new layout...add width...
            sSaveLayout = sSaveLayout & "_" & udtLayout.FWidth & ".lyt"
        End If

        If File.Exists(gsSystemPath & "\Layouts\" & sSaveLayout) Then
            sMsg = "This layout already exists.  Do you want to replace the existing layout?"
            iResponse = CustomBox(sMsg, 2)
            ' Response 1 asks for a new name and appends the width, e.g. entering Skirt gives
            ' Skirt_45.lyt; if the input box returns empty the name becomes _45.lyt. Response 2
            ' overwrites the existing file.
            Select Case iResponse
                Case 1
                    sSaveLayout = InputBox("Enter new name for layout.", udtGlobal.ProgramTitle)
                    sSaveLayout = sSaveLayout & "_" & udtLayout.FWidth & ".lyt"
                Case 2
                    '-- Do nothing...save as is...
            End Select
        End If

        '-- Save file
        bChecker = gActiveCAD.SaveLAS(gsSystemPath & "\Layouts\" & sSaveLayout)

        ' The layout name and caption change only when SaveLAS succeeded. The saved layout now
        ' exists, so the next save replaces it instead of adding the width again.
        If bChecker Then
            udtGlobal.LayoutName = sSaveLayout
            udtLayout.OpenedExisting = True
            frmYardage.sbDrawingName.Caption = "Drawing Name: " & udtGlobal.LayoutName
        End If

        ' The undo level restarts at 0 whether or not the save succeeded.
        giUndoLevel = 0

        If bChecker Then
            sMsg = sSaveLayout & " has been saved to Layouts folder."
            CustomBox(sMsg, 1)
        Else
            sMsg = sSaveLayout & " could not be saved to Layouts folder."
            CustomBox(sMsg, 1)
        End If

        KillTempFiles()     '-- Delete temporary files

        glCurrUserTool = 0
        If bChecker Then
            gbDrawingHasChanged = False
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the five selection tools together with one flag.
    ''' </summary>
    Friend Sub EnableToolbox(ByVal bEnabled As Boolean)
        frmYardage.btnCopy.Enabled = bEnabled
        frmYardage.btnFlipH.Enabled = bEnabled
        frmYardage.btnFlipV.Enabled = bEnabled
        frmYardage.btnRotate.Enabled = bEnabled
        frmYardage.btnText.Enabled = bEnabled
    End Sub

End Module
