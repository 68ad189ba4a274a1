' Shows and prints the current style as pattern drawings, an HTML summary and a guide sheet. Load
' sets up the three CAD views for preview, builds the style, turns existing drawing items into
' blocks and loads the style's picture if one exists. Each tab's HTML is built and shown the first
' time its tab is opened. The summary tab also saves front and back bitmaps from CAD2 and CAD3 on
' every visit. Each print button refuses charts whose name contains "Sample". Done and Back
' dispose the form and hand control to ShowForm.
Imports System.IO
Imports CADEngine.NET

Public Class frmPrint
    ''' <summary>
    ''' Stays True until Load reaches its end; an exception inside Load leaves it True.
    ''' </summary>
    Private bIsLoading As Boolean = True
    ''' <summary>
    ''' Set after a tab's first visit, so its HTML is built and navigated only once per form
    ''' instance.
    ''' </summary>
    Private bSummaryLoaded As Boolean = False
    Private bGuideSheetLoaded As Boolean = False
    Private sReprintFileName As String = ""
    Private sDeleteFileName As String = ""
    ''' <summary>
    ''' These are passed to SaveBitmap and are not changed anywhere in this form, so they stay 0.
    ''' </summary>
    Private lWidth As Long = 0
    Private lHeight As Long = 0
    Private sMsg As String
    Private iResponse As Integer
    Private bSummaryReviewed As Boolean = False
    Private bGuideSheetReviewed As Boolean = False
    Private sImageName As String
    Private sImagePath As String = ""
    ''' <summary>
    ''' Field initializers run when the form is built, so gsSystemPath must already be set by then.
    ''' </summary>
    Private sHTMLSummary As String = gsSystemPath + "\Contents\HTML\Summary.html"
    Private sHTMLGuideSheet As String = gsSystemPath + "\Contents\HTML\GuideSheet.html"
    Private sReprintPath As String = gsSystemPath + "\Contents\Reprints\SE\"

    Private Sub frmPrint_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ''SUB USED FOR PRINTING BOTH A SUMMARY AND STYLE
        Try

            ' Keeps the flag of the form that was showing before this one claims gsFormFlag.
            gsPrevFormLoadedFlag = gsFormFlag
            gsFormFlag = "frmPrint"
            CAD1 = CADAll
            CAD2 = CAD2
            CAD3 = CAD3
            gsDrawFrontCAD = CAD2
            gsDrawBackCAD = CAD3
            bIsLoading = True
            ' Nothing clears the flag here; the pattern print later sets it to 1, and a completed
            ' summary print sets it to 0.
            giPrintSaveFlag = Nothing      'USED FOR REPRINT
            gbPrintImages = True

            'SET LOOK AND FEEL
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            LoadPrintArrays()

            ' For an Integer, Nothing is 0, so a garment type of 0 defaults to 1.
            If giGarmentType = Nothing Then giGarmentType = 1
            udtGlobal.ShowSloper = False

            CADAll.SetTextHeight(-1, udtText.TextHeight)
            CADAll.SetConstructionPoint(False)
            CADAll.SetHandlePoint(False)
            CADAll.SetAutoFocus(False)
            CADAll.ShowScrollBars(False)
            CADAll.SetPreviewMode(True)

            ' The style is built before the print rectangle is drawn and before the drawing is
            ' turned into blocks.
            UpdateStyle()
            PrintRectangle()

            'IF THE ACTIVE FILE HAS STUFF ON IT CONVERT THEM TO BLOCKS SO THEY
            'WON'T MOVE
            If gActiveCAD.IsDrawingEmpty() = False Then
                CreateBlocks(gActiveCAD)
            End If

            gActiveCAD.NonOverlapSymbols(1)
            LoadDrawingSymbolFiles()

            ' On displays narrower than 1200 the form fills the screen with no control box, so the
            ' user leaves through Done or Back.
            If udtDisplay.Width < 1200 Then
                Me.WindowState = FormWindowState.Maximized
                Me.ControlBox = False
            End If

            ' The zoom is delayed by 100 so it runs after the views have their final size; Resize
            ' repeats it for the same reason.
            CADAll.DelayZoomAllTool(100)
            CAD2.DelayZoomAllTool(100)
            CAD3.DelayZoomAllTool(100)

            sImagePath = GetImageFilePath()
            sImageName = sImagePath + udtStyle.StyleName + ".png"
            If (File.Exists(sImageName) = True) Then
                ' The old image is cleared first, and a new one is loaded only if the file exists;
                ' otherwise the picture stays as it is.
                picFront.Image = Nothing
                picFront.Load(sImageName)
            End If

            ' Garment type 12 hides the summary tab completely.
            If giGarmentType = 12 Then
                tabSummary.PageVisible = False
            End If

            grpPic.Text = "Style: " + udtStyle.StyleName
            lblChartName.Caption = "Chart Name: " + udtMeas.ChartName

            frmMain.Cursor = Cursors.Default
            bIsLoading = False

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    Private Sub frmPrint_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize

        CADAll.DelayZoomAllTool(100)
        CAD2.DelayZoomAllTool(100)
        CAD3.DelayZoomAllTool(100)

    End Sub

    ''' <summary>
    ''' Lengths are gathered on selection only while iSaveClickedFlag is 1.
    ''' </summary>
    Private Sub CADAll_SelectObjectEvent() Handles CADAll.SelectObjectEvent

        If iSaveClickedFlag = 1 Then
            GetSelectedLengths()
        End If

    End Sub

    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged

        sImagePath = gsSystemPath + "\Summaries\Images\"

        ' All three print buttons are turned off, and then only the button for the tab now showing
        ' is turned back on.
        btnPrintPatterns.Enabled = False
        btnPrintGuideSheet.Enabled = False
        btnPrintSummary.Enabled = False

        If e.Page Is tabAll.TabPages(0) Then            'VIEW PATTERNS TAB
            btnPrintPatterns.Enabled = True

        ElseIf e.Page Is tabAll.TabPages(1) Then        'SUMMARY TAB
            bSummaryReviewed = True
            ' The bitmaps are rewritten on every visit, even after the HTML has loaded. A file in
            ' use is skipped, so its older image stays.
            Dim sFile As String = gsSystemPath + "\Contents\Images\" + "Temp_Front.png"

            If FileInUse(sFile) = False Then
                CAD2.SaveBitmap(sFile, lWidth, lHeight)
            End If

            sFile = gsSystemPath + "\Contents\Images\" + "Temp_Back.png"

            If FileInUse(sFile) = False Then
                CAD3.SaveBitmap(sFile, lWidth, lHeight)
            End If

            ' The body type picks the settings: 1 gives men, 2 gives children, and any other
            ' value, such as 3, gives women.
            If bSummaryLoaded = False Then
                Select Case udtGlobal.BodyType
                Case 1
                    HTMLDesignSettingsMen()
                Case 2
                    HTMLDesignSettingsChildren()
                Case Else
                    HTMLDesignSettingsWomen()
                End Select
                webSummary.Navigate(gsSystemPath + "\Contents\HTML\Summary.html")
            End If

            bSummaryLoaded = True
            btnPrintSummary.Enabled = True
        ElseIf e.Page Is tabAll.TabPages(2) Then        'Guide Sheet
            bGuideSheetReviewed = True
            If bGuideSheetLoaded = False Then
                GenerateGuideSheetHTML(True)
                webGuideSheet.Navigate(sHTMLGuideSheet)
            End If

            bGuideSheetLoaded = True
            btnPrintGuideSheet.Enabled = True
        End If

    End Sub

    Private Sub btnPrintPatterns_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintPatterns.ItemClick

        'MAKE SURE THIS ISN'T A SAMPLE CHART
        If InstrCount(udtMeas.ChartName, "Sample") > 0 Then
            sMsg = "A sample measurement chart is currently loaded.  Patterns drafted from sample measurements cannot be printed.  Please load another measurement chart."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        ' Set just before PrintStyle so that it can tell a pattern print apart from a summary
        ' print.
        giPrintSaveFlag = 1      'USED FOR REPRINT
        PrintStyle()

    End Sub

    Private Sub btnPrintSummary_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintSummary.ItemClick

        'MAKE SURE THIS ISN'T A SAMPLE CHART
        If InstrCount(udtMeas.ChartName, "Sample") > 0 Then
            sMsg = "A sample measurement chart is currently loaded. Please load another measurement chart."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        Try
            ' Unlike the tab handler, this rebuilds the summary settings on every print click.
            Select Case udtGlobal.BodyType
            Case 1
                HTMLDesignSettingsMen()
            Case 2
                HTMLDesignSettingsChildren()
            Case Else
                HTMLDesignSettingsWomen()
            End Select

            ' If this changes the page, the tab handler also runs and saves the bitmaps, building
            ' the HTML if it is not loaded yet.
            tabAll.SelectedTabPage = tabAll.TabPages(1)                  ''SUMMARY TAB
            bSummaryReviewed = True

            ' The steps must run in order: load, page style, footer with the style name, then
            ' print. If the file is missing, nothing prints and no message is shown.
            If File.Exists(sHTMLSummary) = True Then
                webSummary.Navigate(sHTMLSummary)
                RTFLoadDocument(sHTMLSummary)
                SetRTFPageStyle()
                RTFAddPaginationFooter(udtStyle.StyleName, True)
                PrintRTFDocument(True)
            End If

            ' This is reached only when no exception was thrown, even if the file was missing and
            ' nothing printed.
            giPrintSaveFlag = 0                          'USED FOR REPRINT

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    Private Sub btnPrintGuideSheet_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnPrintGuideSheet.ItemClick

        'MAKE SURE THIS ISN'T A SAMPLE CHART
        If InstrCount(udtMeas.ChartName, "Sample") > 0 Then
            sMsg = "A sample measurement chart is currently loaded.  Please load another measurement chart."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        Try
            ' Selecting the tab can run the handler, which builds the guide sheet HTML on its
            ' first visit before it is printed here.
            tabAll.SelectedTabPage = tabAll.TabPages(2)     'GUIDE SHEET TAB
            bGuideSheetReviewed = True

            If File.Exists(sHTMLGuideSheet) = True Then
                webGuideSheet.Navigate(sHTMLGuideSheet)
                RTFLoadDocument(sHTMLGuideSheet)
                SetRTFPageStyle()
                RTFAddPaginationFooter(udtStyle.StyleName, True)
                PrintRTFDocument(True)
            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.ItemClick

        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub


    Private Sub btnDone_Click(sender As System.Object, e As System.EventArgs) Handles btnDone.ItemClick

        ' Temp files are deleted and settings saved before Dispose; gsFormFlag then tells ShowForm
        ' to open the welcome form.
        KillTempFiles()
        UpdateSettings()
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()

    End Sub

    Private Sub btnBack_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnBack.ItemClick

        'BACK TO MAIN EDIT SCREEN
        CreateStyle()
        KillTempFiles()
        gbPrintStyle = False
        Me.Dispose()
        ShowForm()

    End Sub

End Class
