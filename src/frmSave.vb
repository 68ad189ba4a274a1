' Prepares a save screen for the current style: on load it points the shared canvas references at
' this form's canvases, builds the drawing's blocks and symbols, and shows any stored preview
' image with the style and chart names. Save writes front and back bitmaps, then fills the HTML
' summary according to body type and converts it to Word and PDF files before handing over to the
' next form. Cancel offers to save when nothing has been saved, then disposes the form and resets
' style state. bStyleSaved links the two buttons.
Imports System.IO

Public Class frmSave

    Dim iResponse As Integer
    Dim sMsg As String
    Dim bReturnVal As Boolean
    Dim lWidth As Long
    Dim lHeight As Long
    ''' <summary>
    ''' Stays True for the whole of Load and is cleared in its Finally, so it is reset even if
    ''' loading fails.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    Dim iSummaryFormat As Integer = 1
    Dim sImageName As String
    Dim sImagePath As String = ""
    Dim bStyleSaved As Boolean = False
    ''' <summary>
    ''' Built when the form instance is created, so gsSystemPath must already be set by then.
    ''' </summary>
    Dim sHTMLName As String = gsSystemPath & "\Contents\HTML\Summary.html"
    Private Sub frmSave_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sCurrentMethodName As String

        Try

            bIsLoading = True
            ' The previous flag is kept before this form claims gsFormFlag.
            gsPrevFormLoadedFlag = gsFormFlag
            gsFormFlag = "frmSave"
            gsHelpFlag = Me.Name
            Cursor = Cursors.WaitCursor
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' These assignments must come before the drawing calls below, which use the shared
            ' canvas references.
            CAD1 = CADAll
            gsDrawFrontCAD = CAD2
            gsDrawBackCAD = CAD3

            LoadSaveArrays()
            UpdateStyle()
            PrintRectangle()

            ' Blocks are created only for a non-empty drawing; symbol placement and loading run
            ' either way.
            If gActiveCAD.IsDrawingEmpty <> True Then
                CreateBlocks(gActiveCAD)
            End If
            gActiveCAD.NonOverlapSymbols(1)

            LoadDrawingSymbolFiles()

            gbStyleSaved = False
            btnSave.Enabled = True
            udtStyle.StyleActive = True
            ' A garment type of 0 is treated as unset and becomes 1.
            If giGarmentType = 0 Then
                giGarmentType = 1
            End If
            gbTorsoFile = False
            gbCollarFile = False
            gbSleeveFile = False
            gbPocketFile = False
            gbLowerFile = False
            gbFacingFile = False

            CADAll.SetTextHeight(-1, udtText.TextHeight)
            CADAll.SetConstructionPoint(False)
            CADAll.SetHandlePoint(False)
            CADAll.SetAutoFocus(False)
            CADAll.ShowScrollBars(False)
            CADAll.SetPreviewMode(True)
            CADAll.DelayZoomAllTool(10)
            CAD2.DelayZoomAllTool(10)
            CAD3.DelayZoomAllTool(10)

            ' For example, style "A1" gives the image path followed by "A1.png". The picture is
            ' loaded only if that file exists.
            sImagePath = GetImageFilePath()
            sImageName = sImagePath & udtStyle.StyleName & ".png"
            If File.Exists(sImageName) Then
                picFront.Image = Nothing
                picFront.Load(sImageName)
            End If
            grpPic.Text = "Style: " & udtStyle.StyleName
            lblStyleName.Text = "Style Name: " & udtStyle.StyleName
            lblChartName.Text = "Chart Name: " & udtMeas.ChartName

        Catch ex As System.Exception
            sCurrentMethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sCurrentMethodName, ex)
        Finally
            ' The main form's cursor is also reset because the load may have been started from it.
            Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
            bIsLoading = False
        End Try

    End Sub
    Private Sub frmSave_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

        CADAll.DelayZoomAllTool(10)
        CAD2.DelayZoomAllTool(10)
        CAD3.DelayZoomAllTool(10)

    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick

        Dim sCurrentMethodName As String
        Dim sGarmentDir As String
        Dim sSumPath As String
        Dim sImageFile As String

        ' Word and PDF summaries go under the system path, while the bitmaps go to
        ' udtImagePath.Summary.
        sGarmentDir = gsSystemPath + "\Summaries\"
        sSumPath = udtImagePath.Summary

        Try

            Application.DoEvents()

            udtStyle.DateEntered = Today.ToShortDateString

            ' Outside retail mode no files are written, yet Code_Exit still sets bStyleSaved, so
            ' Cancel will not prompt.
            If gbRetailMode <> True Then
                GoTo Code_Exit
            End If

            Cursor = Cursors.WaitCursor

            SavzalvaNia()

            sImageFile = sSumPath + udtStyle.StyleName + "_Front.png"
            picStyleFront.Image = Nothing
            ' A file that FileInUse reports as busy is skipped silently rather than overwritten.
            If Not FileInUse(sImageFile) Then
                CAD2.SaveBitmap(sImageFile, lWidth, lHeight)
            End If

            ' Body type 3 gets neither a back image nor summary documents.
            If udtGlobal.BodyType <> 3 Then
                sImageFile = sSumPath + udtStyle.StyleName + "_Back.png"
                picStyleBack.Image = Nothing
                If Not FileInUse(sImageFile) Then
                    CAD3.SaveBitmap(sImageFile, lWidth, lHeight)
                End If
            End If

            If txtNotes.Text <> "" Then
                udtStyle.Notes = txtNotes.Text
            End If

            ' Case 3 does nothing; any value other than 1, 2 or 3 uses the women's settings.
            Select Case (udtGlobal.BodyType)
                Case 3
                Case 2
                    HTMLDesignSettingsChildren()
                Case 1
                    HTMLDesignSettingsMen()
                Case Else
                    HTMLDesignSettingsWomen()
            End Select

            If udtGlobal.BodyType <> 3 AndAlso File.Exists(sHTMLName) Then
                ' The same HTML file is shown, loaded into the editor, then saved as
                ' StyleName.docx and StyleName.pdf in sGarmentDir.
                webSaveSummary.Navigate(sHTMLName)
                rtfEdit.LoadDocument(sHTMLName, DevExpress.XtraRichEdit.DocumentFormat.Html)
                rtfEdit.SaveDocument(sGarmentDir + udtStyle.StyleName + ".docx", DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
                rtfEdit.ExportToPdf(sGarmentDir + udtStyle.StyleName + ".pdf")
            End If

            Call Me.Hide()
            frmSaveNext.Show()

Code_Exit:
            bStyleSaved = True
            ' Leaving here still runs Finally, which restores the cursor.
            Exit Sub

        Catch ex As System.Exception
            Cursor = Cursors.Default
            sCurrentMethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sCurrentMethodName, ex)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.ItemClick

        If bStyleSaved <> True Then
            sMsg = "This style has not been saved.  Do you want to save it?"
            iResponse = CustomBox(sMsg, 2)
            ' A response of 2 keeps this form open without resetting anything.
            If iResponse = 2 Then
                Exit Sub
            End If
        End If
        gbSaveStyle = False
        ' The remaining calls still run after Dispose, since this method keeps executing.
        Me.Dispose()
        CreateStyle()
        KillTempFiles()
        ShowForm()

    End Sub
    Private Sub optFormat1_CheckedChanged(sender As Object, e As EventArgs)
        ' The checked option's Tag becomes the summary format number, replacing the default of 1.
        iSummaryFormat = CType(sender, DevExpress.XtraEditors.CheckEdit).Tag
    End Sub

End Class
