Imports CADEngine.NET

''' <summary>
''' All piece markers share XData slot 5, so writing a second marker to the same entity reuses that
''' slot. The layer stamp uses slot 0, the name slot 1, the body side slot 2 and the copy count slot
''' 4.
''' </summary>
Module modAAConvertXData

    'This functiom will scan on each layer to check if it has a pattern mirror line
    Friend Function CheckForMirrorLine(lLayerNum As Long) As Boolean

        ' Side effects: the current layer becomes lLayerNum, the selection is cleared, and preview
        ' mode is turned on even if it was off on entry.
        Dim lEHandle As Long = -1
        Dim lXdata As Long
        Dim bOK As Boolean
        Dim lSelectCount As Long
        Dim bFound As Boolean = False

        'must turn off update
        gActiveCAD.SetPreviewMode(False)
        'deselect everything
        gActiveCAD.DeSelectAll()
        'Set the current layer
        gActiveCAD.SetLayer(-1, lLayerNum)
        'Set a selection filter for CalculateMirrorLines
        gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        'Turn ON the selection filter
        gActiveCAD.SetSelectionFilterActive(True)
        'select all but apply the selection filter
        gActiveCAD.SelectAll()
        'get the count
        lSelectCount = gActiveCAD.GetSelectionCount()
        'Walk the selection set and calculate the mirror point positions
        bOK = gActiveCAD.FirstSelected(lEHandle)
        'go through the whole list.
        Do While bOK
            'get the mirror line Xdata
            lXdata = gActiveCAD.GetXData(lEHandle, 5)
            If lXdata = XDataMirrorLine Then
                bFound = True
                ' gdpP0 and gdpP1 are written only on a match. Without a match they keep values
                ' from an earlier call, so callers must check the result first.
                GetPointBP(lEHandle, 0, gdpP0)
                GetPointBP(lEHandle, 1, gdpP1)
                Exit Do
            End If
            'go back for another
            bOK = gActiveCAD.NextSelected(lEHandle)
        Loop

        gActiveCAD.ClearSelectionFilter() 'Make sure to turn OFF selection filter
        'Turn OFF the selection filter
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll() 'deselect everything
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True) 'set back to retained mode

        Return bFound

    End Function

    'This functiom will scan on each layer to check if it is flip only -- ***********************
    Friend Function CheckForFlipOnly(lLayerNum As Long) As Boolean

        ' Same layer selection and restore steps as CheckForMirrorLine. Only the presence of the
        ' flip only marker is reported.
        Dim lEHandle As Long = -1
        Dim lXdata As Long
        Dim bOK As Boolean
        Dim bFound As Boolean = False

        'must turn off update
        gActiveCAD.SetPreviewMode(False)
        'deselect everything
        gActiveCAD.DeSelectAll()
        'Set the current layer
        gActiveCAD.SetLayer(-1, lLayerNum)
        'Set a selection filter for CalculateMirrorLines
        gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        'Turn ON the selection filter
        gActiveCAD.SetSelectionFilterActive(True)
        'select all but apply the selection filter
        gActiveCAD.SelectAll()
        'Walk the selection set looking for flip only stamp
        bOK = gActiveCAD.FirstSelected(lEHandle)
        'go through the whole list.
        Do While bOK
            'get the flip only Xdata
            lXdata = gActiveCAD.GetXData(lEHandle, 5)
            If lXdata = XDataFlipOnly Then
                bFound = True
                Exit Do
            End If
            'go back for another
            bOK = gActiveCAD.NextSelected(lEHandle)
        Loop

        gActiveCAD.ClearSelectionFilter() 'Make sure to turn OFF selection filter
        'Turn OFF the selection filter
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll() 'deselect everything
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True) 'set back to retained mode

        Return bFound

    End Function

    ''' <summary>
    ''' Works like CheckForMirrorLine, but for the bias marker. On a match, its end points go to
    ''' gdpP0 and gdpP1.
    ''' </summary>
    Friend Function CheckForBiasGrainLine(lLayerNum As Long) As Boolean

        Dim lEHandle As Long = -1
        Dim lXdata As Long
        Dim bOK As Boolean
        Dim lSelectCount As Long
        Dim bFound As Boolean = False

        'must turn off update
        gActiveCAD.SetPreviewMode(False)
        'deselect everything
        gActiveCAD.DeSelectAll()
        'Set the current layer
        gActiveCAD.SetLayer(-1, lLayerNum)
        'Set a selection filter for CalculateMirrorLines
        gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        'Turn ON the selection filter
        gActiveCAD.SetSelectionFilterActive(True)
        'select all but apply the selection filter
        gActiveCAD.SelectAll()
        'get the count
        lSelectCount = gActiveCAD.GetSelectionCount()
        'Walk the selection set and calculate the bias line point positions
        bOK = gActiveCAD.FirstSelected(lEHandle)
        'go through the whole list.
        Do While bOK
            'get the bias line Xdata
            lXdata = gActiveCAD.GetXData(lEHandle, 5)
            If lXdata = XDataBiasLine Then
                bFound = True
                GetPointBP(lEHandle, 0, gdpP0)
                GetPointBP(lEHandle, 1, gdpP1)
                Exit Do
            End If
            'go back for another
            bOK = gActiveCAD.NextSelected(lEHandle)
        Loop

        gActiveCAD.ClearSelectionFilter() 'Make sure to turn OFF selection filter
        'Turn OFF the selection filter
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll() 'deselect everything
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True) 'set back to retained mode

        Return bFound

    End Function

    ''' <summary>
    ''' Reports whether any entity on the layer carries the do not copy marker in slot 5.
    ''' </summary>
    Friend Function CheckForDoNotCopy(lLayerNum As Long) As Boolean

        Dim lEHandle As Long = -1
        Dim lXdata As Long
        Dim bOK As Boolean
        Dim lSelectCount As Long
        Dim bFound As Boolean = False

        'must turn off update
        gActiveCAD.SetPreviewMode(False)
        'deselect everything
        gActiveCAD.DeSelectAll()
        'Set the current layer
        gActiveCAD.SetLayer(-1, lLayerNum)
        'Set a selection filter for CalculateMirrorLines
        gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        'Turn ON the selection filter
        gActiveCAD.SetSelectionFilterActive(True)
        'select all but apply the selection filter
        gActiveCAD.SelectAll()
        'get the count
        lSelectCount = gActiveCAD.GetSelectionCount()
        'Walk the selection set looking for the do not copy stamp
        bOK = gActiveCAD.FirstSelected(lEHandle)
        'go through the whole list.
        Do While bOK
            'get the do not copy Xdata
            lXdata = gActiveCAD.GetXData(lEHandle, 5)
            If lXdata = XDataDoNotCopy Then
                bFound = True
                Exit Do
            End If
            'go back for another
            bOK = gActiveCAD.NextSelected(lEHandle)
        Loop

        gActiveCAD.ClearSelectionFilter() 'Make sure to turn OFF selection filter
        'Turn OFF the selection filter
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll() 'deselect everything
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True) 'set back to retained mode

        Return bFound

    End Function

    ''' <summary>
    ''' iNumCopies changes only when the marker is found. Otherwise the caller's value stays.
    ''' </summary>
    Friend Function CheckForNumCopies(lLayerNum As Long, ByRef iNumCopies As Long) As Boolean

        Dim lEHandle As Long = -1
        Dim lXdata As Long
        Dim bOK As Boolean
        Dim lSelectCount As Long
        Dim bFound As Boolean = False

        'must turn off update
        gActiveCAD.SetPreviewMode(False)
        'deselect everything
        gActiveCAD.DeSelectAll()
        'Set the current layer
        gActiveCAD.SetLayer(-1, lLayerNum)
        'Set a selection filter for CalculateMirrorLines
        gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        'Turn ON the selection filter
        gActiveCAD.SetSelectionFilterActive(True)
        'select all but apply the selection filter
        gActiveCAD.SelectAll()
        'get the count
        lSelectCount = gActiveCAD.GetSelectionCount()
        'Walk the selection set looking for the number of copies stamp
        bOK = gActiveCAD.FirstSelected(lEHandle)
        'go through the whole list.
        Do While bOK
            'get the number of copies Xdata
            lXdata = gActiveCAD.GetXData(lEHandle, 5)
            If lXdata = XDataNumCopies Then
                bFound = True
                ' The copy count sits in slot 4 of the same entity that carries the marker in slot
                ' 5.
                iNumCopies = gActiveCAD.GetXData(lEHandle, 4)
                Exit Do
            End If
            'go back for another
            bOK = gActiveCAD.NextSelected(lEHandle)
        Loop

        gActiveCAD.ClearSelectionFilter() 'Make sure to turn OFF selection filter
        'Turn OFF the selection filter
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll() 'deselect everything
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True) 'set back to retained mode

        Return bFound

    End Function

    ''' <summary>
    ''' Returns True only when the first grain line in the symbol definition is vertical. No grain
    ''' line gives False.
    ''' </summary>
    Friend Function CheckForGrainLine(SymHandle As Integer) As Boolean

        Dim sSymName As String
        Dim lEHandle As Long = -1
        Dim bOK As Boolean
        Dim lLayer As Long
        Dim lXdata0, lXdata5 As Long
        Dim dpP0, dpP1 As Point2d
        Dim bVertical As Boolean

        'Set the current working section to definitions.
        sSymName = gActiveCAD.GetSymbolName(SymHandle)
        ' The First/Next walk below runs over this symbol definition until SetEntitySection
        ' switches back.
        Call gActiveCAD.SetDefSection(sSymName)

        'Walk the symbol definition looking for the grain line.
        'Start with the first entity in the symbolds definitions.
        bOK = gActiveCAD.First(lEHandle)
        Do While (bOK)
            'get the actual layer name tied to this layer handle.
            lLayer = gActiveCAD.GetLayer(lEHandle)
            lXdata5 = gActiveCAD.GetXData(lEHandle, 5)
            lXdata0 = gActiveCAD.GetXData(lEHandle, 0)
            'check of this is the specific grain line we are looking for.
            If (lXdata5 = XDataGrainline) Then
                'check the orientation of the grainline
                GetPointBP(lEHandle, 0, dpP0)
                GetPointBP(lEHandle, 1, dpP1)
                ' Vertical here means the two X coordinates are exactly equal.
                If dpP0.X = dpP1.X Then
                    bVertical = True
                End If
                Exit Do
            End If
            bOK = gActiveCAD.Next(lEHandle)
        Loop

        'Set the current working section to entities.
        Call gActiveCAD.SetEntitySection()
        Return bVertical

    End Function

    'This will set the layer stamp as used int he AutoCAD Migration process
    'Only one value can be set per layer, so we will just reuse the pattern since it is empty anyway
    Friend Sub SetMirrorLineXData(lEHandle As Long)

        ' This is the marker that CheckForMirrorLine searches for.
        gActiveCAD.SetXData(lEHandle, 5, XDataMirrorLine)
        'set the mirror line color = blue
        gActiveCAD.SetColor(lEHandle, colMirror)

    End Sub

    'This will set the layer stamp as used int he AutoCAD Migration process
    'Only one value can be set per layer, so we will just reuse the pattern since it is empty anyway
    Friend Sub SetBiasLineXData(lEHandle As Long)

        gActiveCAD.SetXData(lEHandle, 5, XDataBiasLine)
        'set the bias line color = cyan
        gActiveCAD.SetColor(lEHandle, colBiasGrainline)

    End Sub

    'This will set the layer stamp as used int he AutoCAD Migration process
    'Only one value can be set per layer, so we will just reuse the pattern since it is empty anyway
    Friend Sub SetDoNotCopyXData(lEHandle As Long)

        gActiveCAD.SetXData(lEHandle, 5, XDataDoNotCopy)

    End Sub

    'This will set the FlipOnly Xdata name in gCAD === with the zalvaNia meta data  ***********************
    ' No Layer Stamp --> no color setting on a sub entity in AutoCAD
    Friend Sub SetFlipOnlyXData(lEHandle As Long)

        gActiveCAD.SetXData(lEHandle, 5, XDataFlipOnly)

    End Sub

    'This will set the layer stamp as used int he AutoCAD Migration process
    'Only one value can be set per layer, so we will just reuse the pattern since it is empty anyway
    Friend Sub SetNumCopiesXData(lEHandle As Long, iNumCopies As Integer)

        gActiveCAD.SetXData(lEHandle, 5, XDataNumCopies)
        gActiveCAD.SetXData(lEHandle, 4, iNumCopies)

    End Sub

    'This will set the MFD layer stamp as used int he AutoCAD Migration process
    'Only one value can be set per layer, so we will just reuse the pattern since it is empty anyway
    Friend Sub SetMFDXData(lEHandle As Long)

        ' This is the same slot and value that CreateBlocks writes directly on each new reference.
        gActiveCAD.SetXData(lEHandle, 0, XDataMFD)

    End Sub

    'This will set the pattern name Xdata name in gCAD === with the zalvaNia meta data
    'No Layer Stamp --> no color setting on a sub entity in AutoCAD
    'for the Paper Size name
    Friend Sub SetPatternNameXData(lEHandle As Long)

        ' GetPatternXData reads this stamp back only from text entities.
        gActiveCAD.SetXData(lEHandle, 1, XDataPatternName)

    End Sub

    Friend Sub SetBodySideXData(lEHandle As Long, iBodySide As Integer)

        ' Slot 2 holds the body side. GetBodySideXData reads it back.
        gActiveCAD.SetXData(lEHandle, 2, iBodySide)

    End Sub

    Friend Sub GetBodySideXData(lEHandle As Long, ByRef iBodySide As Long)

        iBodySide = gActiveCAD.GetXData(lEHandle, 2)

    End Sub

    'This function sees if the file is an MFD file or not
    ' it checks for any items with the LayerStamp = XDataMFD
    Friend Function IsFileMFDFile(gCAD As CADControl) As Boolean

        ' Selects the whole drawing with no layer filter. Returns True on the first entity whose
        ' slot 0 holds XDataMFD, and leaves nothing selected with preview mode on.
        Dim lEHandle As Long = -1
        Dim lXData As Long
        Dim bOK As Boolean
        Dim bIsMFD As Boolean = False

        'must turn off update
        gCAD.SetPreviewMode(False)
        'deselect everything
        gCAD.DeSelectAll()
        'Select everything
        gCAD.SelectAll()
        'Walk the selection set looking for the MFD stamp
        bOK = gCAD.FirstSelected(lEHandle)
        'go through the whole list.
        Do While bOK
            'get the MFD Xdata
            lXData = gCAD.GetXData(lEHandle, 0)
            If lXData = XDataMFD Then
                bIsMFD = True
                Exit Do
            End If
            'go back for another
            bOK = gCAD.NextSelected(lEHandle)
        Loop

        gCAD.DeSelectAll()
        gCAD.RedrawTool()

        gCAD.SetPreviewMode(True) 'set back to retained mode

        Return bIsMFD

    End Function

End Module
