''' <summary>
''' Turns toolbar command codes held in glCurrUserTool and glCurrZoomTool into actions on the shared
''' gActiveCAD drawing control. TrackUndo is the entry point for user commands: it snapshots the
''' drawing to a numbered undo file, records the code in glPrevUserTool, then calls
''' ProcessYCCommands, whose undo branch reloads those snapshots. CheckForSelected guards the
''' branches that need a selection. Many branches end by setting the code back to 0.
''' </summary>
Module modYCCommands
    Private sMsg As String
    Private iResponse As Integer

    Friend Sub TrackUndo()
        Try
            If glCurrUserTool <> 0 Then
                Select Case glCurrUserTool
                    ' Codes listed here are not snapshotted; they include 2163, whose branch in
                    ' ProcessYCCommands reloads a snapshot, so stepping back does not push a new
                    ' one.
                    Case 2054, 2080, 2086 To 2088, 2161, 2163, 2210, 2270 To 2274, 2277
                        '-- Do nothing...
                    Case Else
                        ' The snapshot is written under the current level before the command runs:
                        ' at level 0 it writes TempUndo0.las and the level becomes 1, and undo
                        ' later reloads TempUndo0.las to return to the state before this command.
                        gActiveCAD.SaveLAS(gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".las")
                        ' At level 25, TempUndo25.las is written, then the level wraps to 0 and
                        ' KillTempFiles is called, so numbering restarts at TempUndo0.las.
                        If giUndoLevel < 25 Then
                            giUndoLevel = giUndoLevel + 1
                            ' Indexed after the increment, so entry n pairs with snapshot file
                            ' n-1.
                            glPrevUndoTool(giUndoLevel) = glCurrUserTool
                        ElseIf giUndoLevel = 25 Then    '--Reset undo level to 1
                            giUndoLevel = 0
                            KillTempFiles()
                        End If
                End Select

                glPrevUserTool = glCurrUserTool
                ' Code 2139 is cleared without being dispatched; every other code goes to
                ' ProcessYCCommands.
                Select Case glCurrUserTool
                    Case 2139
                        glCurrUserTool = 0
                    Case Else
                        ProcessYCCommands()
                End Select
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub ProcessYCCommands()
        Try
            gActiveCAD.ClearCommand()

            Select Case glCurrUserTool
                Case 2030
                    '-- Restricted Command
                    CurrentLength()
                Case 2070
                    gActiveCAD.EraseTool()
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0
                Case 2086
                    '-- Restricted Command
                    frmYCOpen.ShowDialog()
                Case 2088
                    ' In evaluation mode this branch and the next Return early, which also skips
                    ' the closing RedrawTool.
                    If gbRetailMode Then
                        gActiveCAD.PurgeErased()
                        gActiveCAD.UnloadUnusedSymbolDefinitions()
                        If gActiveCAD.IsDrawingEmpty Then
                            '-- skip
                        Else
                            SaveYCFile()
                        End If
                    Else
                        sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                        CustomBox(sMsg, 1)
                        Return
                    End If
                Case 2087
                    If gbRetailMode Then
                        PrintCurrentDrawing()
                    Else
                        sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                        CustomBox(sMsg, 1)
                        Return
                    End If
                Case 2090
                    ExitApplication()
                Case 2163
                    ' Steps back one level and replaces the whole drawing with that level's
                    ' snapshot, e.g. level 3 becomes 2 and TempUndo2.las is loaded; at level 0
                    ' only the code is reset.
                    If giUndoLevel > 0 Then
                        giUndoLevel = giUndoLevel - 1
                        gActiveCAD.ClearDrawing()
                        gActiveCAD.PurgeErased()
                        gActiveCAD.UnloadUnusedSymbolDefinitions()
                        gActiveCAD.LoadLAS(gsSystemPath & "\Contents\Undo\TempUndo" & giUndoLevel & ".las")
                        gActiveCAD.DeSelectAll()
                        gActiveCAD.ZoomAllTool()
                    End If
                    glCurrUserTool = 0
                Case 2210
                    gActiveCAD.SelectAll()
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0
                Case 2035
                    ' Copy, flip and rotate act only when gbLayoutSet is true and something is
                    ' selected; these branches leave glCurrUserTool unchanged.
                    If gbLayoutSet Then
                        If CheckForSelected() Then
                            CopyPattern()
                        End If
                    End If
                Case 2083
                    If gbLayoutSet Then
                        If CheckForSelected() Then
                            FlipYCHorizontal()
                        End If
                    End If
                Case 2089
                    If gbLayoutSet Then
                        If CheckForSelected() Then
                            FlipYCVertical()
                        End If
                    End If
                Case 2194
                    If gbLayoutSet Then
                        If CheckForSelected() Then
                            RotatePattern(45)
                        End If
                    End If
                Case 2191
                    gActiveCAD.RedrawTool()
                    glCurrUserTool = 0
                Case 2100
                    If CheckForGrouping() = False Then
                        CreateLayoutBlocks()
                    Else
                        sMsg = "Pattern piece is already grouped."
                        CustomBox(sMsg, 1)
                    End If
                Case 2101
                    If CheckForSelected() Then
                        sMsg = "This command cannot be undone. Ungroup selected pattern(s)?"
                        ' Only a response of 2 explodes the selected groups and purges what the
                        ' explode leaves unused; any other response changes nothing.
                        iResponse = CustomBox(sMsg, 2)
                        Select Case iResponse
                            Case 2
                                gActiveCAD.ExplodeTool()
                                gActiveCAD.PurgeErased()
                                gActiveCAD.UnloadUnusedSymbolDefinitions()
                                gActiveCAD.RedrawTool()
                        End Select
                    End If
                Case 2034
                    gActiveCAD.SetConstructionPoint(Not gActiveCAD.GetConstructionPoint)
                Case 2241
                    sMsg = "Click to place the text insertion point"
                    CustomBox(sMsg, 1)
                    gActiveCAD.UserTool(1)
                    glToolID = gActiveCAD.GetCurrentToolId
            End Select

            ' Runs after every branch, including unmatched codes, unless a branch returned early
            ' or an exception was raised.
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Function CheckForSelected() As Boolean
        ' Starts True, so if IsAnythingSelected throws, True is still returned after GeneralError.
        Dim bYes As Boolean = True

        Try
            If gActiveCAD.IsAnythingSelected Then
                '-- ok to proceed
            Else
                ' With nothing selected the result is False; codes 2032, 2035 and 2161 get it
                ' silently, while any other code shows a prompt and is reset to 0.
                Select Case glCurrUserTool
                    Case 2032, 2035, 2161
                        bYes = False
                    Case Else
                        bYes = False
                        sMsg = "Please select object(s) first and then choose the tool."
                        CustomBox(sMsg, 1)
                        glCurrUserTool = 0
                End Select
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

        Return bYes
    End Function

    ''' <summary>
    ''' Counts selected items of kind 7 in a first pass; a second pass, run only when the count is
    ''' 1, reads that item. Count 0 gives False with sTextToChange empty; count 1 gives True with
    ''' the item's text in sTextToChange, its point from quadrant 0 in gdpP0 and its handle in
    ''' glEHandle0; two or more give True with sTextToChange empty. When nothing is selected at all,
    ''' False is returned and sTextToChange is left unchanged.
    ''' </summary>
    Friend Function CheckForSelectedText(ByRef sTextToChange As String) As Boolean
        Dim bSelected, bYes As Boolean
        Dim lItem As Long = -1
        Dim lKind As Long
        Dim iTextCount As Integer
        Dim iTextQuadrant As Integer = 0

        bYes = False

        Try
            If gActiveCAD.IsAnythingSelected Then
                bSelected = gActiveCAD.First(lItem)

                bSelected = gActiveCAD.FirstSelected(lItem)
                Do While bSelected
                    lKind = gActiveCAD.GetKind(lItem)
                    If lKind = 7 Then
                        iTextCount += 1
                    End If
                    bSelected = gActiveCAD.NextSelected(lItem)
                Loop

                If iTextCount = 0 Then
                    bYes = False
                    sTextToChange = ""
                ElseIf iTextCount = 1 Then
                    bSelected = gActiveCAD.FirstSelected(lItem)
                    Do While bSelected
                        lKind = gActiveCAD.GetKind(lItem)
                        If lKind = 7 Then
                            sTextToChange = gActiveCAD.GetTextString(lItem)
                            GetPointBP(lItem, iTextQuadrant, gdpP0)
                            glEHandle0 = lItem
                            Exit Do
                        End If
                        bSelected = gActiveCAD.NextSelected(lItem)
                    Loop
                    bYes = True
                ElseIf iTextCount > 0 Then
                    bYes = True
                    sTextToChange = ""
                End If
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

        Return bYes
    End Function

    ''' <summary>
    ''' Every case but 2273 resets glCurrZoomTool to 0 after acting; 2273 starts the window zoom and
    ''' leaves the code set. The closing RedrawTool runs for any value, including 0 or an unmatched
    ''' code.
    ''' </summary>
    Friend Sub ProcessZoomCommands()
        Select Case glCurrZoomTool
            Case 2270
                gActiveCAD.ZoomAllTool()
                glCurrZoomTool = 0
            Case 2271
                gActiveCAD.ZoomInTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
            Case 2272
                gActiveCAD.ZoomOutTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
            Case 2274
                gActiveCAD.ZoomPreviousTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
            Case 2277
                gActiveCAD.ZoomSelectedTool()
                gActiveCAD.RedrawTool()
                glCurrZoomTool = 0
            Case 2273
                gActiveCAD.ZoomWindowTool()
        End Select
        gActiveCAD.RedrawTool()
    End Sub

End Module
