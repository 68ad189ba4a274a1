Imports CADEngine.NET

''' <summary>
''' Converted pieces sit one per layer, numbered 100 to 300. The old format used layers 0 to 99.
''' XData slots: 0 is the layer stamp, 1 the pattern name, 2 the body side, 4 the copy count, 5 the
''' piece marker.
''' </summary>
Module modAAConvert

    'Public constants for XDATA
    Friend Const XDataMFD As Integer = 201
    ''' <summary>
    ''' Values 202 to 212 are written to slot 5. Each CheckFor routine matches one exact value, so
    ''' these numbers must stay distinct from each other and from 201 and 206.
    ''' </summary>
    Friend Const XDataMirrorLine As Integer = 202
    Friend Const XDataGrainline As Integer = 203
    Friend Const XDataDoNotCopy As Integer = 204
    Friend Const XDataNumCopies As Integer = 205
    Friend Const XDataPatternName As Integer = 206
    Friend Const XDataSideLeft As Integer = 207
    Friend Const XDataSideRight As Integer = 208
    Friend Const XDataSideBoth As Integer = 209
    Friend Const XDataSideNA As Integer = 210
    Friend Const XDataBiasLine As Integer = 211
    Friend Const XDataFlipOnly As Integer = 212

    ''' <summary>
    ''' Each of these differs from the others and from Color.Black by a few RGB steps. They draw as
    ''' black but never compare equal to each other.
    ''' </summary>
    Friend colBlack1 As Color = Color.FromArgb(3, 3, 3)
    Friend colBlack2 As Color = Color.FromArgb(5, 5, 5)
    Friend colBlack3 As Color = Color.FromArgb(7, 7, 7)

    'This function ungroups the empty symbol references
    ' from the newly converted pattern files
    ' only called during the conversion process
    ' the pattern was selected before exiting
    Friend Sub UngroupPatterns(gPreviewCAD As CADControl)

        'set flag to edit mode
        gPreviewCAD.SetPreviewMode(False)
        'set flag to force explode
        gPreviewCAD.SetForceExplode(True)
        'check if something is selected
        If gPreviewCAD.IsAnythingSelected Then
            'explode everything that is selected
            gPreviewCAD.ExplodeTool()
            'purge the database of erased items
            gPreviewCAD.PurgeErased()
            'unload any symbol definitions
            'which are no longer referenced
            gPreviewCAD.UnloadUnusedSymbolDefinitions()
            'deselect everything
            Dim b As Boolean = gPreviewCAD.DeSelectAll()

            'delete invalid objects
            modAAConvert.DeleteInvalidObjects()
            'delete empty symbols
            modAAConvert.DeleteEmptySymbolDefinitions()
        End If

    End Sub

    'this function tries to move the mirror line with the converted pattern
    ' the mirror line data is stored in 2 ways
    ' IF there are dimensions on the regular pattern file
    ' then a distance value is stored in Intellicad using the Intellicad
    ' XDATA routines
    ' In AutoCAD, there are no dimensions, instead a line entity is created
    ' to hold the XDATA and the mirror line indicator.
    'Therefore, the question is do we want to mirror the pattern that was converted?
    ' At the same time should we create/delete lines with the patterns during the
    ' conversion process?
    ' Within the MirrorBPPiece function here just mirror the selcted piece
    Friend Sub MirrorMFDPatterns(gCAD As CADControl)

        Try

            Dim bOK As Boolean
            Dim i As Integer

            ' This scans every piece layer, 100 to 300 inclusive. Layers with no data are skipped
            ' before the mirror line search.
            For i = 100 To 300
                'deselect everything
                gCAD.DeSelectAll()
                'see if anything on the layer
                bOK = gCAD.GetLayerHasData(i)
                If bOK Then
                    ' When this returns True, the mirror line end points are in gdpP0 and gdpP1.
                    ' MirrorPiece must use them before another CheckFor call overwrites them.
                    If CheckForMirrorLine(i) Then
                        'set the layer so we select the right stuff
                        MirrorPiece(i, gdpP0, gdpP1)
                    End If
                End If
            Next i
            ' Zoom runs once, after all layers are done.
            gCAD.ZoomAllTool()
        Catch ex As Exception
            'Do any error processing here
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            ' The error is reported, not rethrown. A failure on one layer skips every later layer.
            GeneralError(sProcName, ex)
        End Try

    End Sub

    'Do any bias rotations that were stored with the converted pattern
    ' 08/06/16 because of AutoCAD 45 degree ortho issue  ***********
    Friend Sub BiasPatterns(gCAD As CADControl)

        Try

            Dim bOK As Boolean
            Dim i As Integer

            ' Same layer range as MirrorMFDPatterns, 100 to 300.
            For i = 100 To 300
                'deselect everything
                gCAD.DeSelectAll()
                'see if anything on the layer
                bOK = gCAD.GetLayerHasData(i)
                If bOK Then
                    ' When this returns True, the bias line's first point is in gdpP0. That point
                    ' is the base for the gd45Angle rotation.
                    If CheckForBiasGrainLine(i) Then
                        RotateBiasPiece(i, gdpP0)
                    End If
                End If
            Next i
            gCAD.ZoomAllTool()
        Catch ex As Exception
            'Do any error processing here
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    'This function rotates a piece in the selected layer
    Friend Sub RotateBiasPiece(lLayerNum As Integer, dpP0 As Point2d)

        Dim bOK As Boolean

        ' Filter, selection and preview mode are set up here and restored below on the normal
        ' path. The filter is set before SelectAll, so only this layer's entities get selected.
        Try
            'set flag to edit mode
            gActiveCAD.SetPreviewMode(False)
            'deselect everything
            gActiveCAD.DeSelectAll()
            'set the current layer
            gActiveCAD.SetLayer(-1, lLayerNum)
            'set a selection filter for CalculateMirrorLines
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            'Turn ON the selection filter
            gActiveCAD.SetSelectionFilterActive(True)
            'select all across layers but apply the selection filter
            bOK = gActiveCAD.SelectAll()

            If bOK Then
                Call RotateSelectedBP(dpP0, gd45Angle)
            End If

            'Make sure to turn OFF selection filter
            gActiveCAD.ClearSelectionFilter()
            'Turn OFF the selection filter
            gActiveCAD.SetSelectionFilterActive(False)
            'deselect everything
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    'this function mirrors the pattern in the selected layer from point0 to point1
    Friend Sub MirrorPiece(lLayerNum As Integer, dpP0 As Point2d, dpP1 As Point2d)

        Dim bOK As Boolean

        ' The setup matches RotateBiasPiece: only entities on lLayerNum are selected before the
        ' mirror.
        Try
            'set flag to edit mode
            gActiveCAD.SetPreviewMode(False)
            'deselect everything
            gActiveCAD.DeSelectAll()
            'set the current layer
            gActiveCAD.SetLayer(-1, lLayerNum)
            'set a selection filter for CalculateMirrorLines
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            'Turn ON the selection filter
            gActiveCAD.SetSelectionFilterActive(True)
            'select all across layers but apply the selection filter
            bOK = gActiveCAD.SelectAll()

            ' This must run after SelectAll and before the mirror. Fold labels are erased and
            ' other text is deselected, so no text is mirrored.
            DeselectMirrorText()

            If bOK Then
                Call MirrorSelectedBP(dpP0, dpP1, True)
            End If

            'Make sure to turn OFF selection filter
            gActiveCAD.ClearSelectionFilter()
            'Turn OFF the selection filter
            gActiveCAD.SetSelectionFilterActive(False)
            'deselect everything
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            gActiveCAD.SetPreviewMode(True)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    'we do not want the mirror text to be mirrored
    Friend Sub DeselectMirrorText()

        ' This walks the current selection. Only kind 7 (text) is touched. Erased labels are the
        ' four exact fold strings listed; other entity kinds stay selected.
        Dim lEHandle As Long = -1
        Dim lKind As Long
        Dim sText As String
        'check the first element
        'go through the whole list.
        Dim bOK As Boolean = gActiveCAD.FirstSelected(lEHandle)
        Do While bOK
            lKind = gActiveCAD.GetKind(lEHandle)
            'text comes back as kind 7
            If lKind = 7 Then
                sText = gActiveCAD.GetTextString(lEHandle)
                'check for known text
                If sText = "Foldline" Or sText = "Place On Fold" Or sText = "Place on Fold" Or sText = "Fold Line" Then
                    'erase it
                    gActiveCAD.SetErased(lEHandle, True)
                Else
                    'deselect the text
                    gActiveCAD.SetSelected(lEHandle, False)
                End If
            End If
            bOK = gActiveCAD.NextSelected(lEHandle)
        Loop

    End Sub

    'This function looks for the next empty layer
    ' that can be used for new data
    Friend Function GetNextEmptyLayerForConvert() As Long

        ' The result is 0 when layers 100 to 200 all hold data. Callers must read 0 as "no free
        ' layer", not as layer 0. Note this range stops at 200, not 300.
        Dim lNumber As Long = 0
        For i As Integer = 100 To 200      'specific layer saved old data
            If (gActiveCAD.GetLayerHasData(i) = False) Then
                lNumber = i
                Exit For
            End If
        Next
        Return lNumber

    End Function

    'This function looks for the next empty layer
    ' that can be used for new data
    Friend Function GetNextEmptyLayer() As Long

        Dim lNumber As Long = 0
        ' The scan starts at XDataMFD, so it covers layers 201 to 300, and changing that constant
        ' moves this search. The result is 0 when all of them hold data.
        For i As Integer = XDataMFD To 300      'specific layer saved old data
            If (gActiveCAD.GetLayerHasData(i) = False) Then
                lNumber = i
                Exit For
            Else
                lNumber = 0
            End If
        Next
        Return lNumber

    End Function

    'This function verifies that old layers on which data was stored
    ' is actually used in the pattern.  This gets called when converting
    ' the Photon data to new layers for storing meta data.
    Friend Function GetOldLayersHaveData(gCAD As CADControl) As Boolean

        Dim bHasData As Boolean = False
        ' Returns True on the first old layer (0 to 99) that has data, and False when none do.
        For i As Integer = 0 To 99      'specific layer saved old data
            If (gCAD.GetLayerHasData(i)) Then
                bHasData = True
                Exit For
            End If
        Next
        Return bHasData

    End Function


    'This function gets the pattern name/Xdata stored on the layer name with the zalvaNia meta data
    Friend Sub GetPatternXData(gCAD As CADControl, lLayerNum As Long, ByRef sPatternNameOrig As String, ByRef lBodySide As Long)

        ' sPatternNameOrig and lBodySide change only when a text entity with the pattern name
        ' stamp is found. Otherwise they keep whatever the caller passed in.
        Dim lEHandle As Long = -1
        'deselect everything
        gCAD.DeSelectAll()
        'Select everything over all layers
        gCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gCAD.SetSelectionFilterActive(True)
        gCAD.SelectAll()

        'check the first element
        'go through the whole list.
        Dim bOK As Boolean = gCAD.FirstSelected(lEHandle)
        Do While bOK
            Dim lKind As Long = gActiveCAD.GetKind(lEHandle)

            'text comes back as kind 7
            If lKind = 7 Then
                ' Slot 1 holds the pattern name stamp. The first matching text entity wins and the
                ' loop stops there.
                Dim lPatternNameXdata As Long = gActiveCAD.GetXData(lEHandle, 1)
                If lPatternNameXdata = XDataPatternName Then
                    'we will get the orig pattern name out of the text itsel
                    Dim sText = gActiveCAD.GetTextString(lEHandle)
                    GetPatternNameFromText(sText, sPatternNameOrig)
                    'we will get the body side out of the XDATA
                    GetBodySideXData(lEHandle, lBodySide)
                    Exit Do
                End If
            End If

            bOK = gCAD.NextSelected(lEHandle)
        Loop
        'make sure nothing is selected (meta data text entity)
        gCAD.DeSelectAll()

    End Sub

    'This function checks for a blockname
    Friend Function CheckForSymbolName(gCAD As CADControl, sPatternName As String) As Boolean

        ' Returns False on an empty drawing, on no match, or when an error is caught before a
        ' match. Exit Try ends the walk at the first kind 14 reference with a matching name.
        Dim lEHandle As Long = -1
        Dim bOK As Boolean = False
        Dim bFound As Boolean = False
        Try
            ' Check if database is empty 
            If Not gCAD.IsDrawingEmpty() Then
                ' Get the 1st entity      
                bOK = gCAD.First(lEHandle)       'Get the 1st entity      
                'Loop till end of database 
                Do While (bOK)
                    'check for a symbol reference
                    Dim lKind As Long = gCAD.GetKind(lEHandle)
                    If lKind = 14 Then 'symbol reference
                        'if it matches break out of the loop
                        Dim sSymbolName As String
                        sSymbolName = gActiveCAD.GetSymbolName(lEHandle)
                        ' The name comparison ignores case.
                        If sSymbolName.ToUpper = sPatternName.ToUpper Then
                            bFound = True
                            Exit Try
                        End If
                    End If
                    'go back for another
                    bOK = gCAD.Next(lEHandle)
                Loop
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

        Return bFound

    End Function

    'This function checks for the Pattern Name text
    Friend Function CheckForPatternNameText(sText As String) As Boolean

        Dim bNameFound As Boolean = False
        Dim sCheck As String = "Pattern:"
        ' True when InstrCount reports at least one "Pattern:" in the text.
        If InstrCount(sText, sCheck) > 0 Then
            bNameFound = True
        End If
        Return bNameFound

    End Function

    'This function checks for the tex Right or Left in the text
    Friend Function CheckForRightLeftText(sText As String) As Boolean

        ' Matches a hyphen, a space and then R or L anywhere in the text.
        If InstrCount(sText, "- R") > 0 Then
            Return True
        ElseIf InstrCount(sText, "- L") > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    'This function strips the pattern name from the Pattern text text
    Friend Sub GetPatternNameFromText(sTextString As String, ByRef sPatternName As String)

        ' Keeps the trimmed text after the first colon. Example: "Pattern: Front" gives "Front".
        ' An empty text, a missing colon or a colon at index 0 leaves sPatternName unchanged.
        If sTextString <> "" Then
            Dim iIndex As Integer = sTextString.IndexOf(":")
            ' VB array bounds are inclusive, so this holds Length - iIndex - 1 chars, exactly the
            ' chars after the colon. Example: "Pattern: Front" is 14 long with the colon at 7, so
            ' the upper bound is 5, giving 6 chars, " Front".
            Dim s2 As Char() = New Char(sTextString.Length - (iIndex + 2)) {}
            If iIndex > 0 Then
                'add 1 so that we do not include the colon and the
                sTextString.CopyTo(iIndex + 1, s2, 0, sTextString.Length - (iIndex + 1))
                sPatternName = New String(s2)
                sPatternName = sPatternName.Trim
            End If
        End If

    End Sub

    'This function creates a block which stores the Meta data and Graphic Entities
    ' This will only be called when converting from old format to new format
    'XDataMFD --> SetMFDXData
    'XDataGroup --> N/A
    'XDataInternal(name of block) --> N/A
    'XDataMirror --> SetMirrorLineXData
    'XDataGrain --> SetGrainLineXData
    'XDataDoNotCopy --> SetDoNotCopyXData
    'XDataNumCopies --> SetNumCopiesXData
    Friend Sub CreateBlocks(gCAD As CADControl)

        'Local
        Dim bOK As Boolean
        ' Each layer from 100 to 300 that holds data becomes one symbol named after its layer
        ' number, for example "150", wrapping everything on that layer.
        Dim i As Integer
        Dim sBlockName As String
        'changed int to long because of conversion error
        Dim lEHandle As Long

        Try

            For i = 100 To 300
                'deselect everything
                gCAD.DeSelectAll()
                'see if anything on the layer
                bOK = gCAD.GetLayerHasData(i)
                If bOK Then
                    'set the current layer
                    gCAD.SetLayer(-1, i)
                    'set a selection filter for CalculateMirrorLines
                    gCAD.SetSelectionFilter(-1, i, -1, -1, -1)
                    'Turn ON the selection filter
                    gCAD.SetSelectionFilterActive(True)
                    'select all across layers but apply the selection filter
                    bOK = gCAD.SelectAll()

                    'purge everything
                    gActiveCAD.UnloadUnusedSymbolDefinitions()

                    'create the block
                    sBlockName = i.ToString  'using the layer number for now
                    bOK = gCAD.SymbolCreateAutoRefPoint(sBlockName)
                    ' Last gives the reference just created. It gets 201 (the XDataMFD value) in
                    ' slot 0, which is what IsFileMFDFile looks for.
                    If bOK Then
                        'set the do not explode definition flag
                        gCAD.SetDoNotExplodeDef(sBlockName, False) 'flag will be false when we try to import M3 data
                        'get the handle to the last reference added
                        bOK = gActiveCAD.Last(lEHandle)
                        'now set the layer stamp
                        gActiveCAD.SetXData(lEHandle, 0, 201)
                    End If

                    'Make sure to turn OFF selection filter
                    gCAD.ClearSelectionFilter()
                    'Turn OFF the selection filter
                    gCAD.SetSelectionFilterActive(False)
                    'deselect everything
                    gCAD.DeSelectAll()
                End If
            Next i

            'show the pieces since the blocks should be created now
            gCAD.ZoomAllTool()

        Catch ex As Exception
            'Do any error processing here
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    'This function checks that at least one block is still an indexed block reference
    ' This indicates that we still need to explode the symbols
    'We will use that condition to determine if an export has already been saved
    Friend Function CheckForAllBlocks(gCAD As CADControl) As Boolean

        'Local
        Dim lEHandle As Long
        Dim bOK As Boolean
        Dim lKind As Long
        Dim bNotSymbol As Boolean = False

        ' Returns True as soon as any valid entity is not a symbol reference (kind 14). Returns
        ' False for an empty drawing or when every valid entity is a reference.
        lEHandle = -1
        'deslect everything
        gCAD.DeSelectAll()
        ' Get the 1st entity      
        bOK = gCAD.First(lEHandle)
        'Loop till end of database 
        Do While (bOK)
            lKind = gCAD.GetKind(lEHandle)
            'check if the entity is a valid object
            If gCAD.IsValid(lEHandle) Then
                If lKind <> 14 Then
                    bNotSymbol = True
                    Exit Do
                End If
            End If
            'go back for another
            bOK = gCAD.Next(lEHandle)
        Loop

        Return bNotSymbol

    End Function

    'This function deletes invalid items on temp layers
    Friend Sub DeleteInvalidObjects()

        ' Short entities are only selected during the walk. All of them are then erased and purged
        ' in one step after it.
        Dim lEHandle As Long = -1
        Dim bOK As Boolean
        Dim lKind As Long
        Dim dLen As Double
        Dim iNumObjects As Integer

        Try
            bOK = gActiveCAD.First(lEHandle)
            gActiveCAD.DeSelectAll()

            Do While bOK

                lKind = gActiveCAD.GetKind(lEHandle)

                ' Only kinds 1, 2, 3 and 8 reach the length test. Kind 0 and all other kinds are
                ' skipped.
                If (lKind > 3 Or lKind = 0) And lKind <> 8 Then
                    'don't care just go to next
                Else

                    'check the length
                    'for some reason tiny lines are left behind
                    gActiveCAD.EntityLength(lEHandle, dLen)
                    ' The threshold is 0.15 drawing units. Anything shorter is removed.
                    If dLen < 0.15 Then
                        'erase it
                        bOK = gActiveCAD.SetSelected(lEHandle)
                        iNumObjects = iNumObjects + 1
                    End If
                End If

                ' Next drives the walk, so the value SetSelected left in bOK never ends the loop.
                bOK = gActiveCAD.Next(lEHandle)

            Loop

            'erase everything that's selected
            If gActiveCAD.IsAnythingSelected() Then
                bOK = gActiveCAD.EraseSelected()

                'purge the database of erased items
                gActiveCAD.PurgeErased()
                'deselect everything
                gActiveCAD.DeSelectAll()
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    'This function explodes all of the indexed block references
    Friend Sub ExplodeSymbols()

        'so that all of the sub entities are exploded
        gActiveCAD.SetForceExplode(True)
        ' With nothing selected, the whole drawing is exploded. Otherwise only the current
        ' selection is exploded.
        If Not gActiveCAD.IsAnythingSelected Then
            Call gActiveCAD.SelectAll()
        End If
        If gActiveCAD.IsAnythingSelected Then
            'explode everything that is selected
            Call gActiveCAD.ExplodeTool()
            'unload any symbol definitions
            'which are no longer referenced
            Call gActiveCAD.UnloadUnusedSymbolDefinitions()
            Call gActiveCAD.RedrawTool()
        End If

    End Sub

    'This function deletes empty indexed block references
    Friend Sub DeleteEmptySymbolDefinitions()

        Dim lEHandle As Long = -1
        Dim bOK As Boolean
        Dim lKind As Long
        Dim ipP0, ipP1 As Point2d
        Dim iNumObjects As Integer

        Try
            bOK = gActiveCAD.First(lEHandle)
            gActiveCAD.DeSelectAll()

            Do While bOK

                lKind = gActiveCAD.GetKind(lEHandle)

                ' Only symbol references (kind 14) are tested. Any match is selected here and
                ' erased after the walk.
                If lKind <> 14 Then 'symbol reference
                    'don't care just go to next
                Else
                    'get the entity extents
                    '7/23/13 not working right with AC but will use bounding box
                    'fixed range issue here 10/26/17
                    gActiveCAD.GetEntityExtents(lEHandle, ipP0.X, ipP0.Y, ipP1.X, ipP1.Y)
                    ' A reference whose extent corners are equal in absolute value is erased.
                    ' Example: extents (0,0) to (0,0).
                    If Math.Abs(ipP0.X) = Math.Abs(ipP1.X) And Math.Abs(ipP0.Y) = Math.Abs(ipP1.Y) Then
                        'erase it
                        bOK = gActiveCAD.SetSelected(lEHandle)
                        iNumObjects = iNumObjects + 1
                    End If

                End If

                bOK = gActiveCAD.Next(lEHandle)

            Loop

            'erase everything that's selected
            If gActiveCAD.IsAnythingSelected() Then
                bOK = gActiveCAD.EraseSelected()

                'purge the database of erased items
                gActiveCAD.PurgeErased()
                'deselect everything
                gActiveCAD.DeSelectAll()
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Module
