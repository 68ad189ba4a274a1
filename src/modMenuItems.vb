Imports System.Reflection
Imports cyneRia.modDrawWomen
Imports cyneRia.modErrorCodes
Imports cyneRia.modGlobals
Imports cyneRia.modUtilties

''' <summary>
''' Each screen change follows one order: record gsFormFlag in gsPrevFormLoadedFlag, unload that
''' form, set the new gsFormFlag, then call ShowForm.
''' </summary>
Friend Module modMenuItems

#Region "Module Variable Declarations"

    Dim sMsg As String
    Dim sMsg1 As String

#End Region

#Region "Refresh Module Function"

    Friend Sub CollectionChanged()

        ' While gbLoadStyle is True this does nothing, so no update or reload runs while a style
        ' is being loaded.
        If Not gbLoadStyle Then
            'Update the 'Style' array stored in memory with any changes made to the 'Style Options' Screen
            If GetStyleScreenFlag() Then GetGarmentTypeForSave(giGarmentType)
            'Set the Previous Form Loaded Flag to the Selected Form flag
            gsPrevFormLoadedFlag = gsFormFlag
            ' Pending window messages are processed before the wait cursor is set and the reload
            ' starts.
            Application.DoEvents()
            'Set the Cursor to a 'Wait' Icon
            frmMain.Cursor = Cursors.WaitCursor
            ChangeCollectionType()
        End If

    End Sub

    ''' <summary>
    ''' The caller has already set gsPrevFormLoadedFlag, so UnloadPrevFormLoaded closes the form
    ''' that was showing before gsFormFlag is replaced.
    ''' </summary>
    Private Sub ChangeCollectionType()

        gbHideForm = False

        'Update the Region Table (.ReTbl) and the Settings file (Default.Settings)
        UpdateSettings()

        'Redraw the Female Body in the Style Option forms
        DrawWomen()

        'Enable Actions for the Buttons on the Start-up Form
        UnloadPrevFormLoaded()

        'Set the selected form
        gsFormFlag = GetFormNameForCreateStyle() 'The currently selected form is set

        ' ShowForm opens whatever gsFormFlag names, so the flag must be set before this call.
        ShowForm()

    End Sub

    ''' <summary>
    ''' This is the same guard as CollectionChanged, but the Style array is not updated from the
    ''' Style Options screen first.
    ''' </summary>
    Friend Sub GarmentChanged()

        If Not gbLoadStyle Then
            'Set the Previous Form Loaded Flag to the Selected Form flag
            gsPrevFormLoadedFlag = gsFormFlag
            Application.DoEvents()
            'Set the Cursor to a 'Wait' Icon
            frmMain.Cursor = Cursors.WaitCursor
            ChangeGarmentType()
        End If

    End Sub

#End Region

#Region "Tool Button Under Garment Toolbars"
    'DESCRIPTION: Determines which Toolbar Button was selected

    'This block of code is accessed from the frmMain tbGarmentType_ButtonClick Event
    ' and from the frmFullScreen MenuActivate Event

    Friend Sub GarmentToolbars(ByVal sButton As String)

        Try
            ' sButton is the toolbar button name; a name not listed here does nothing.
            Select Case sButton
                'GARMENT TOOLBARS
                Case "tbHome"
                    gsPrevFormLoadedFlag = gsFormFlag
                    UnloadPrevFormLoaded()
                    gsFormFlag = "frmWelcome"
                    ShowForm()

                Case "tbCharts"
                    gsPrevFormLoadedFlag = gsFormFlag
                    UnloadPrevFormLoaded()
                    gsFormFlag = "frmMeasure"
                    ShowForm()

                Case "tbDefaults"
                    Application.DoEvents()
                    gsPrevFormLoadedFlag = gsFormFlag
                    UnloadPrevFormLoaded()
                    gsFormFlag = "frmDefaults"
                    ShowForm()

                Case "tbSave"
                    ' In evaluation mode the cursor is reset and the routine exits before any form
                    ' changes.
                    If Not gbRetailMode Then
                        sMsg = "This program is running in evaluation mode.  Saving patterns has been disabled."
                        CustomBox(sMsg, 1)
                        frmMain.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    ' Any chart whose name contains "Sample" anywhere blocks saving.
                    If InstrCount(udtMeas.ChartName, "Sample") > 0 Then
                        sMsg = "A sample measurement chart is currently loaded.  Patterns drafted from sample measurements cannot be saved.  Please load another measurement chart."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    End If

                    Try
                        ' Garment type 12 goes to the save form without the sleeve check; every
                        ' other type needs CheckForSleeve to pass first.
                        If giGarmentType = 12 Then
                            HideForm()
                            gsPrevFormLoadedFlag = gsFormFlag
                            gbSaveStyle = True
                            ' Only the save flag is left True, so the shared form acts as a save
                            ' and not as an open or print.
                            gbOpenStyle = False : gbPrintStyle = False
                            gsFormFlag = "frmSave"
                            ShowForm()
                        ElseIf CheckForSleeve() Then
                            HideForm()
                            gsPrevFormLoadedFlag = gsFormFlag
                            gbSaveStyle = True
                            gbOpenStyle = False : gbPrintStyle = False
                            gsFormFlag = "frmSave"
                            ShowForm()
                        Else
                            sMsg1 = "The style of sleeve determines the size and shape of the armhole. You must choose a sleeve for this style prior to saving the style."
                            CustomBox(sMsg1, 1)
                        End If

                    Catch ex As Exception
                        Dim st As String = MethodBase.GetCurrentMethod.Name
                        GeneralError(st, ex)
                    End Try

                Case "tbPrint"
                    Dim x As Long = 0, y As Long = 0    '=0 to save active window to BitMap
                    Dim sFile As String

                    Try
                        System.Windows.Forms.Application.DoEvents()
                        ' When gbWarningFlag is set, printing stops with no message.
                        If gbWarningFlag Then Exit Sub

                        'If the current garment has sleeves the user must first select a sleeve,
                        'otherwise the program will continue.

                        If giGarmentType <> 12 Then
                            If Not CheckForSleeve() Then
                                sMsg1 = "The style of sleeve determines the size and shape of the armhole. You must choose a sleeve for this style prior to printing the style."
                                CustomBox(sMsg1, 1)
                                Exit Sub
                            End If
                        End If

                        'Save the front of the pattern as a bitmap image
                        sFile = udtImagePath.Temp & "Temp_Front.png"
                        ' When FileInUse reports the file as busy, no new front image is written.
                        If Not FileInUse(sFile) Then CAD2.SaveBitmap(sFile, x, y)

                        'Save the back of the pattern as a bitmap image
                        If giGarmentType <> 12 Then
                            sFile = udtImagePath.Temp & "Temp_Back.png"
                            If Not FileInUse(sFile) Then CAD3.SaveBitmap(sFile, x, y)
                        End If

                        HideForm()
                        gsPrevFormLoadedFlag = gsFormFlag
                        gbPrintStyle = True
                        gbSaveStyle = False : gbOpenStyle = False
                        ' Printing opens the print screen, as the style screens' own Print buttons
                        ' do; its Back button clears gbPrintStyle.
                        gsFormFlag = "frmPrint"
                        ShowForm()

                    Catch ex As Exception
                        Dim st As String = MethodBase.GetCurrentMethod.Name
                        GeneralError(st, ex)
                    End Try

                Case "tbGuideSheet"
                    'We will save the front and back patterns as .png files for use in the
                    'Standard.rdlc Report viewer
                    Dim x As Long = 0, y As Long = 0    '=0 to save active window to BitMap
                    Dim sFile, str As String

                    ' The images are written only in retail mode, but the guide sheet form still
                    ' opens in evaluation mode.
                    If gbRetailMode Then
                        System.Windows.Forms.Application.DoEvents()

                        str = udtImagePath.Temp

                        sFile = str & "Temp_Front.png"
                        If Not FileInUse(sFile) Then CAD2.SaveBitmap(sFile, x, y)
                        If giGarmentType <> 12 Then
                            sFile = str & "Temp_Back.png"
                            If Not FileInUse(sFile) Then CAD3.SaveBitmap(sFile, x, y)
                        End If
                    End If

                    gsPrevFormLoadedFlag = gsFormFlag
                    HideForm()
                    gsFormFlag = "frmGuideSheet"
                    ShowForm()

                Case "tbZoomAll"
                    gActiveCAD.ZoomAllTool()
                    ' Both calls after Then are on the single-line If, so the front and back zooms
                    ' run only when not in release mode.
                    If Not gbReleaseMode Then gsDrawFrontCAD.ZoomAllTool() : gsDrawBackCAD.ZoomAllTool()

                Case "tbZoomWin"
                    gActiveCAD.ZoomWindowTool()
                    If Not gbReleaseMode Then gsDrawFrontCAD.ZoomWindowTool() : gsDrawBackCAD.ZoomWindowTool()

                Case "tbFullScreen"
                    Dim sFile As String = gsSystemPath + "\Contents\" & "Temp.las"

                    HideForm()
                    ' The active drawing is written to Temp.las before gActiveCAD is switched to
                    ' the full-screen control below.
                    gActiveCAD.SaveLAS(sFile)
                    gsPrevFormLoadedFlag = gsFormFlag
                    gsFormFlag = "frmFullScreen"
                    ShowForm()
                    gbFullScreenFlag = True
                    ' From here on, zoom and other toolbar actions go to the full-screen CAD
                    ' control instead of the earlier one.
                    gActiveCAD = frmFullScreen.CADAll

                Case "tbDecimal"
                    ' These dialogs are modal and do not change gsFormFlag or unload the current
                    ' form.
                    frmDecimal.ShowDialog()

                Case "tbEase"
                    frmEase.ShowDialog()

                Case "tbHelp"
                    ' Help is modeless, so the current screen stays usable while it is open.
                    frmHelp.Show()
                    frmHelp.BringToFront()
            End Select

        Catch ex As Exception
            Dim st As String = MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub
#End Region

End Module
