Imports System.IO
Imports System.Reflection
Imports cyneRia

''' <summary>
''' The screens a style or the home screen opens: the full screen, the yardage calculator, reprint,
''' the program's dialog and the small dialogs.
''' </summary>
Public Class ScreensTests
    Implements IDisposable

    ''' <summary>Each test leaves no screen open behind it.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    Private Shared Sub CloseScreens()
        For Each frmChild In Forms.frmMain.MdiChildren
            frmChild.Dispose()
        Next
        gsPrevFormLoadedFlag = ""
        gsFormFlag = ""
        Pump()
    End Sub

    ''' <summary>As a mouse click on a toolbar or menu item: its tool strip's ItemClicked, then its Click.</summary>
    Private Shared Sub ClickItem(tsiItem As ToolStripItem)
        Dim miClicked = GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
        miClicked.Invoke(tsiItem.Owner, {New ToolStripItemClickedEventArgs(tsiItem)})
        tsiItem.PerformClick()
        Pump()
    End Sub

    ''' <summary>Clicks a bar item: the toolbar item the stand-in shows for it.</summary>
    Private Shared Sub ClickBar(biItem As DevExpress.XtraBars.BarItem)
        Dim fiShown = GetType(DevExpress.XtraBars.BarItem).GetField("lstShown", BindingFlags.NonPublic Or BindingFlags.Instance)
        ClickItem(DirectCast(fiShown.GetValue(biItem), List(Of ToolStripItem))(0))
    End Sub

    ''' <summary>A left click on a control at a pixel.</summary>
    Private Shared Sub ClickAt(ctlClicked As Control, iX As Integer, iY As Integer)
        Dim miDown = GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        miDown.Invoke(ctlClicked, {New MouseEventArgs(MouseButtons.Left, 1, iX, iY, 0)})
    End Sub

    ''' <summary>
    ''' Closes every screen and opens home, then the built-in style T1100-W as the catalog page
    ''' does (GetStyleName, CreateStyle), leaving frmTops open.
    ''' </summary>
    Private Shared Sub OpenStyle()
        EnterProgram()
        CloseScreens()
        gsFormFlag = "frmWelcome"
        ShowForm()
        Forms.frmWelcome.btnCatalog.PerformClick()
        Pump()
        Forms.frmCatalog.GetStyleName("T1100-W", 2)
        Pump()
        Assert.Equal("frmTops", gsFormFlag)
    End Sub

    ''' <summary>A left click (press and release) on a control at a point.</summary>
    Private Shared Sub ClickOn(ctlClicked As Control, ptAt As Point)
        ClickAt(ctlClicked, ptAt.X, ptAt.Y)
        GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctlClicked, {New MouseEventArgs(MouseButtons.Left, 1, ptAt.X, ptAt.Y, 0)})
    End Sub

    <Fact>
    Public Sub FullScreenShowsTheStyleAndItsToolsAndClicksWorkOnIt()
        OpenStyle()
        ClickBar(Forms.frmTops.tbFullScreen)
        Dim frmFull = Forms.frmFullScreen
        Assert.True(frmFull.Visible, "full")
        Assert.Same(frmFull.CADAll, gActiveCAD)
        Assert.False(frmFull.CADAll.IsDrawingEmpty())

        ' Select all, then align: four clicks move the selection by the second pair's offset.
        ClickItem(frmFull.btnSelectAll)
        Assert.True(frmFull.CADAll.IsAnythingSelected(), "selected")
        ClickItem(frmFull.btnAlign)
        Assert.StartsWith("Align", frmFull.lblCmd.Text)
        Dim lHandle As Long, dMinX, dMinY, dMaxX, dMaxY, dMovedY As Double
        frmFull.CADAll.First(lHandle)
        frmFull.CADAll.GetEntityExtents(lHandle, dMinX, dMinY, dMaxX, dMaxY)
        ClickAt(frmFull.CADAll, 100, 100)
        ClickAt(frmFull.CADAll, 200, 100)
        ClickAt(frmFull.CADAll, 100, 300)
        ClickAt(frmFull.CADAll, 200, 300)
        frmFull.CADAll.GetEntityExtents(lHandle, dMinX, dMovedY, dMaxX, dMaxY)
        Assert.True(dMovedY < dMinY, "moved " & dMinY & " " & dMovedY)

        ' The text tool asks for its text where the user clicks.
        ClickItem(frmFull.btnText)
        ClickAt(frmFull.CADAll, 150, 150)
        Assert.Contains(DialogTexts, Function(s) s.Contains("Enter the text to place on the pattern."))

        ' The menu runs the garment toolbar commands, and Back returns to the style.
        ClickItem(frmFull.tbDecimal)
        Assert.Contains(DialogTexts, Function(s) s.StartsWith(Forms.frmDecimal.Text))
        ClickItem(frmFull.mnuBack)
        Assert.Equal("frmTops", gsFormFlag)
        Assert.True(Forms.frmTops.Visible, "tops")
        Assert.Equal("", TakeLoggedErrors())
    End Sub

    <Fact>
    Public Sub MeasureOnTheFullScreenShowsTheLengthOfTheSelection()
        OpenStyle()
        ClickBar(Forms.frmTops.tbFullScreen)
        Dim cadAll = Forms.frmFullScreen.CADAll
        Dim lLine As Long, dLength As Double
        cadAll.First(lLine)
        Do Until cadAll.GetKind(lLine) = CADEngine.NET.CADObjectKind.CADLineKind
            cadAll.Next(lLine)
        Loop
        cadAll.EntityLength(lLine, dLength)
        cadAll.SetSelected(lLine)
        ClickItem(Forms.frmFullScreen.btnMeasure)
        Assert.Equal(Math.Round(dLength, 3) & " in", Forms.frmFullScreen.lblCmd.Text)
    End Sub

    <Fact>
    Public Sub CustomBoxReturnsTheButtonOfEachStyle()
        EnterProgram()
        DialogAnswers.Enqueue(0)
        Assert.Equal(MsgOk, CustomBox("One button", 1))
        DialogAnswers.Enqueue(2)
        Assert.Equal(MsgYes, CustomBox("Yes or no", 2))
        DialogAnswers.Enqueue(1)
        Assert.Equal(MsgNo, CustomBox("Yes or no", 2))
        DialogAnswers.Enqueue(3)
        Assert.Equal(MsgCancel, CustomBox("Yes, no or cancel", 3))
        Assert.False(Forms.frmDialog.btn0.Visible)
        Assert.Equal("Yes, no or cancel", DialogTexts.Last())
    End Sub

    <Fact>
    Public Sub TheDialogShownTheFirstTimeHoldsItsButtonsWhole()
        EnterProgram()
        Forms.frmDialog.Dispose()
        CustomBox("Please enter your product key. ", 1)
        Assert.InRange(Forms.frmDialog.btn0.Bottom, 0, Forms.frmDialog.ClientSize.Height)
    End Sub

    ''' <summary>The pixel of a drawing point on a CAD control, from the view it shows.</summary>
    Private Shared Function ToPixel(cadShown As CADEngine.NET.CADControl, dX As Double, dY As Double) As Point
        Dim dMinX, dMinY, dMaxX, dMaxY As Double
        cadShown.GetCurrentZoom(dMinX, dMinY, dMaxX, dMaxY)
        Return New Point(CInt((dX - dMinX) / (dMaxX - dMinX) * cadShown.ClientSize.Width),
                         CInt((dMaxY - dY) / (dMaxY - dMinY) * cadShown.ClientSize.Height))
    End Function

    ''' <summary>Drags with the left button held from one pixel to another.</summary>
    Private Shared Sub DragOn(ctlDragged As Control, ptFrom As Point, ptTo As Point)
        Dim fiFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        ClickAt(ctlDragged, ptFrom.X, ptFrom.Y)
        GetType(Control).GetMethod("OnMouseMove", fiFlags).Invoke(ctlDragged, {New MouseEventArgs(MouseButtons.Left, 0, ptTo.X, ptTo.Y, 0)})
        GetType(Control).GetMethod("OnMouseUp", fiFlags).Invoke(ctlDragged, {New MouseEventArgs(MouseButtons.Left, 1, ptTo.X, ptTo.Y, 0)})
    End Sub

    ''' <summary>
    ''' A text placed with the full screen's text tool stays where it was placed through the next
    ''' zoom window drag (the press places it; its release goes to the text's dialog).
    ''' </summary>
    <Fact>
    Public Sub APlacedTextStaysPutThroughTheNextZoomWindowDrag()
        OpenStyle()
        ClickBar(Forms.frmTops.tbFullScreen)
        Dim cadAll = Forms.frmFullScreen.CADAll
        ClickItem(Forms.frmFullScreen.btnText)
        InputAnswers.Enqueue("Notch")
        ClickAt(cadAll, 150, 150)
        Dim lText As Long, dX, dY, dAfterX, dAfterY As Double
        cadAll.Last(lText)
        Assert.Equal("Notch", cadAll.GetTextString(lText))
        cadAll.GetPoint(lText, 0, dX, dY)
        ClickItem(Forms.frmFullScreen.btnZoomWin)
        DragOn(cadAll, New Point(100, 100), New Point(300, 250))
        cadAll.GetPoint(lText, 0, dAfterX, dAfterY)
        Assert.Equal({dX, dY}, {dAfterX, dAfterY})
        Assert.Equal("", TakeLoggedErrors())
    End Sub

    <Fact>
    Public Sub ASavedStyleIsSentAndLaidOutInTheYardageCalculatorWhoseLayoutIsSavedAndOpened()
        OpenStyle()
        ' Behind the gate (StatusChanged after a good licence), with a chart of the user's own.
        Dim sChart = udtMeas.ChartName
        gbRetailMode = True
        udtMeas.ChartName = "Test Chart"
        Dim sPattern = Path.Combine(gsSystemPath, "Patterns", "T1100-W_Test Chart.las")
        Dim sLayout = Path.Combine(gsSystemPath, "Layouts", "T1100-W_45.lyt")
        Try
            ' Saving the style leads on to the yardage calculator with its patterns.
            ClickBar(Forms.frmTops.tbSave)
            ClickBar(Forms.frmSave.btnSave)
            Assert.True(File.Exists(sPattern))
            ' The next screen offers the summary PDF that the save exported to send by e-mail.
            gsSendFlag = ""
            Forms.frmSaveNext.btnSend.PerformClick()
            Assert.Equal("frmSaveNext", gsSendFlag)
            Assert.Equal("T1100-W.pdf", Forms.frmEmail.lblAttachment.Text)
            Assert.True(File.Exists(Path.Combine(gsSystemPath, "Summaries", "T1100-W.pdf")))
            Forms.frmSaveNext.btnYardage.PerformClick()
            Pump()
            Dim frmYC = Forms.frmYardage
            Dim cadYC = frmYC.CAD1
            Assert.False(cadYC.IsDrawingEmpty())

            frmYC.cboFabricWidth.Text = "45"
            frmYC.cboGoalLength.Text = "90"
            frmYC.btnApply.PerformClick()
            Assert.True(frmYC.btnCopy.Enabled)

            ' Drag the first piece onto the fabric, from a point of its outline along its bottom.
            Pump()
            Dim lPiece As Long, dMinX, dMinY, dMaxX, dMaxY As Double
            cadYC.First(lPiece)
            Do Until cadYC.GetKind(lPiece) = CADEngine.NET.CADObjectKind.CADSymbolKind
                cadYC.Next(lPiece)
            Loop
            cadYC.GetEntityExtents(lPiece, dMinX, dMinY, dMaxX, dMaxY)
            Dim dEdgeX = Enumerable.Range(0, 100).Select(Function(i) dMinX + (dMaxX - dMinX) * i / 100).First(Function(x) cadYC.FindEntity(x, dMinY) = lPiece)
            DragOn(cadYC, ToPixel(cadYC, dEdgeX, dMinY), ToPixel(cadYC, dEdgeX - dMinX + 1, dMinY - dMaxY - 1))
            ' The dragged piece stays selected: rotate and copy it.
            ClickItem(frmYC.btnRotate)
            Assert.Equal(Math.PI / 4, cadYC.GetSymAngle(lPiece) - Math.PI / 2, 6)
            ClickItem(frmYC.btnCopy)
            Dim lLast As Long
            cadYC.Last(lLast)
            Assert.Equal(CLng(CADEngine.NET.CADObjectKind.CADSymbolKind), cadYC.GetKind(lLast))

            ' The fabric's length reaches the pieces on it.
            ClickItem(frmYC.btnCalculate)
            Assert.Matches("^Length: [1-9][0-9.]* Inches / [0-9.]+ Yards$", frmYC.lblCurrLengthIns.Caption)

            ' The text tool asks for its text where the user clicks.
            ClickItem(frmYC.btnText)
            ClickAt(cadYC, 40, 40)
            Assert.Contains(DialogTexts, Function(s) s.Contains("Enter the text to place on the layout."))

            ClickItem(frmYC.btnSave)
            Assert.True(File.Exists(sLayout))
            Assert.Equal("T1100-W_45.lyt has been saved to Layouts folder.", DialogTexts.Last())

            ' Opened again, keeping its fabric.
            cadYC.ClearDrawing()
            Forms.frmYCOpen.Show()
            Forms.frmYCOpen.lstLayouts.SelectedItem = "T1100-W_45.lyt"
            DialogAnswers.Enqueue(MsgNo)
            Forms.frmYCOpen.btnOpen.PerformClick()
            Pump()
            Assert.True(cadYC.GetLayerHasData(194))
            Assert.Equal("Drawing Name: T1100-W_45", frmYC.sbDrawingName.Caption)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            gbRetailMode = False
            udtMeas.ChartName = sChart
            UpdateSettings()
            For Each sFile In {sPattern, sLayout, Path.Combine(gsSystemPath, "Summaries", "T1100-W.pdf"), Path.Combine(gsSystemPath, "Summaries", "T1100-W.docx")}
                File.Delete(sFile)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub TheYardageCalculatorWaitsForAFabricAndASelectionAndSavesNothingInEvaluation()
        EnterProgram()
        CloseScreens()
        gsFormFlag = "frmWelcome"
        ShowForm()
        Forms.frmWelcome.btnYardage.PerformClick()
        Pump()
        Dim frmYC = Forms.frmYardage
        Assert.False(frmYC.btnFlipH.Enabled)
        frmYC.cboFabricWidth.Text = "0"
        frmYC.btnApply.PerformClick()
        Assert.Equal("Please enter a fabric width and a goal length greater than 0.", DialogTexts.Last())
        Assert.False(frmYC.btnFlipH.Enabled)

        frmYC.cboFabricWidth.Text = "45"
        frmYC.cboGoalLength.Text = "90"
        frmYC.btnApply.PerformClick()
        ClickItem(frmYC.btnFlipH)
        Assert.Equal("Please select object(s) first and then choose the tool.", DialogTexts.Last())

        Dim iLayouts = Directory.GetFiles(Path.Combine(gsSystemPath, "Layouts")).Length
        ClickItem(frmYC.btnSave)
        Assert.Equal("This program is running in evaluation mode.  This feature has been disabled.", DialogTexts.Last())
        Assert.Equal(iLayouts, Directory.GetFiles(Path.Combine(gsSystemPath, "Layouts")).Length)
        Assert.Equal("", TakeLoggedErrors())
    End Sub

    <Fact>
    Public Sub TheYardageToolbarShowsEveryCommandOnTheScreen()
        EnterProgram()
        CloseScreens()
        gsFormFlag = "frmWelcome"
        ShowForm()
        Forms.frmWelcome.btnYardage.PerformClick()
        Pump()
        ' An item left to the overflow menu does nothing when clicked there (its click does not
        ' reach tsYC's ItemClicked under Mono): Home, Help and Exit were among them.
        Assert.All(Forms.frmYardage.tsYC.Items.Cast(Of ToolStripItem)(), Sub(tsi) Assert.Equal(ToolStripItemPlacement.Main, tsi.Placement))
    End Sub

    <Fact>
    Public Sub APrintedStyleIsReprintedFromTheReprintScreen()
        OpenStyle()
        Dim sChart = udtMeas.ChartName
        gbRetailMode = True
        udtMeas.ChartName = "Test Chart"
        Dim sReprint = Path.Combine(gsReprintsPath.Replace("\", "/"), "T1100-W.epw")
        Try
            ' Printing keeps the print in Reprints\SE, up to the printer (there is none here).
            ClickBar(Forms.frmTops.tbPrint)
            ClickBar(Forms.frmPrint.btnPrintPatterns)
            Assert.True(File.Exists(sReprint))
            Assert.StartsWith("Print:", DialogTexts.Last())
            ClickBar(Forms.frmPrint.btnDone)

            ' From home, the reprint screen prints it again, and deletes it.
            Forms.frmWelcome.btnReprint.PerformClick()
            Pump()
            Dim frmRe = Forms.frmReprint
            frmRe.lstReprints.SelectedItem = "T1100-W.epw"
            Dim iAsked = DialogTexts.Count
            ClickBar(frmRe.btnPrint)
            Assert.StartsWith("Print:", DialogTexts(iAsked))
            DialogAnswers.Enqueue(MsgYes)
            ClickBar(frmRe.btnDelete)
            Assert.False(File.Exists(sReprint))
            Assert.Equal(0, frmRe.lstReprints.Items.Count)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            gbRetailMode = False
            udtMeas.ChartName = sChart
            UpdateSettings()
        End Try
    End Sub

    <Fact>
    Public Sub TheLoadingScreenShowsWhileACatalogStyleLoadsAndClosesItself()
        OpenStyle()
        ClickBar(Forms.frmTops.tbCatalog)
        Dim frmLoad = Forms.frmLoading
        Dim nbBar = Forms.frmCatalog.navbarGarments
        Dim nbLink = Forms.frmCatalog.barBlouses.ItemLinks.First(Function(l) CStr(l.Item.Tag) = "T1100-W")
        nbLink.Group.Expanded = True
        Dim iRow = Enumerable.Range(0, nbBar.Height).First(Function(y) nbBar.CalcHitInfo(New Point(40, y)).Link Is nbLink)
        ClickOn(nbBar, New Point(40, iRow))
        Assert.Equal("frmTops", gsFormFlag)
        Assert.True(frmLoad.Visible)
        Pump(500)
        Assert.True(frmLoad.IsDisposed)
        Assert.Equal("", TakeLoggedErrors())
    End Sub

    <Fact>
    Public Sub TheDecimalAndEaseChartsOpenAsDialogsFromTheStyle()
        OpenStyle()
        ClickBar(Forms.frmTops.tbDecimal)
        Assert.StartsWith("Decimal Chart", DialogTexts.Last())
        Dim lviLast = Forms.frmDecimal.lvChart.Items(15)
        Assert.Equal({"1", "1.0000", "2.540"}, lviLast.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(si) si.Text))
        ClickBar(Forms.frmTops.tbEase)
        Assert.StartsWith("Ease Chart", DialogTexts.Last())
        Assert.Equal("2.5 in", Forms.frmEase.lvChart.Items(0).SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub TheFullScreenOpensAPatternFilePickedInTheOpenScreen()
        OpenStyle()
        ClickBar(Forms.frmTops.tbFullScreen)
        Dim cadAll = Forms.frmFullScreen.CADAll
        Dim sFile = Path.Combine(udtGlobal.LastOpenPath.Replace("\", "/"), "Open Test.las")
        cadAll.SaveLAS(sFile)
        Try
            ClickItem(Forms.frmFullScreen.btnOpen)
            Assert.StartsWith(Forms.frmOpen.Text, DialogTexts.Last())
            cadAll.ClearDrawing()
            Forms.frmOpen.Show()
            Forms.frmOpen.lstFiles.SelectedItem = "Open Test.las"
            Assert.False(Forms.frmOpen.CADPreview.IsDrawingEmpty())
            Forms.frmOpen.btnOpen.PerformClick()
            Assert.False(cadAll.IsDrawingEmpty())
            Assert.False(Forms.frmOpen.Visible)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            File.Delete(sFile)
        End Try
    End Sub

    <Fact>
    Public Sub ThePrintedYardageTextGivesTheFabricLengthInCentimetres()
        EnterProgram()
        CloseScreens()
        Dim udtGlobalBefore = udtGlobal
        ' Centimetres, as LoadSettings sets them for a stored Units of 1.
        udtGlobal.iUnits = 1 : udtGlobal.dUnits = 2.54 : udtGlobal.sUnits = "Centimeters" : udtGlobal.sYdUnits = "Meters"
        gbRetailMode = True
        Dim sReprints = Path.Combine(gsSystemPath, "Contents", "Reprints", "YC")
        Dim asReprints = Directory.GetFiles(sReprints)
        Try
            gsFormFlag = "frmWelcome"
            ShowForm()
            Forms.frmWelcome.btnYardage.PerformClick()
            Pump()
            Dim frmYC = Forms.frmYardage
            Dim cadYC = frmYC.CAD1
            ' A piece 100 in (254 cm) long, on the fabric.
            cadYC.AddLine(0, -10, 100, -1)
            cadYC.SelectAll()
            cadYC.SymbolCreateAutoRefPoint("Test Piece")
            frmYC.cboFabricWidth.Text = "114"
            frmYC.cboGoalLength.Text = "300"
            frmYC.btnApply.PerformClick()
            ClickItem(frmYC.btnCalculate)
            Assert.Equal("Length: 254 Centimeters / 2.54 Meters", frmYC.lblCurrLengthIns.Caption)

            ' Printed with its yardage requirements, the layout's text gives the same length.
            DialogAnswers.Enqueue(MsgYes)
            DialogAnswers.Enqueue(MsgYes)
            ClickItem(frmYC.btnPrint)
            Dim lItem As Long, sText = ""
            Dim bFound = cadYC.First(lItem)
            Do While bFound
                If cadYC.GetKind(lItem) = CADEngine.NET.CADObjectKind.CADTextKind AndAlso cadYC.GetTextString(lItem).StartsWith("Fabric Length:") Then sText = cadYC.GetTextString(lItem)
                bFound = cadYC.Next(lItem)
            Loop
            Assert.Equal("Fabric Length: 254 Centimeters    Fabric Length: 2.54 Meters", sText)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            DialogAnswers.Clear()
            gbRetailMode = False
            udtGlobal = udtGlobalBefore
            For Each sFile In Directory.GetFiles(sReprints).Except(asReprints)
                File.Delete(sFile)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub AnOpenedLayoutSavedTwiceReplacesItsOwnFile()
        EnterProgram()
        CloseScreens()
        gbRetailMode = True
        Dim sLayouts = Path.Combine(gsSystemPath, "Layouts")
        Try
            gsFormFlag = "frmWelcome"
            ShowForm()
            Forms.frmWelcome.btnYardage.PerformClick()
            Pump()
            Dim frmYC = Forms.frmYardage
            Dim cadYC = frmYC.CAD1
            frmYC.cboFabricWidth.Text = "45"
            frmYC.cboGoalLength.Text = "90"
            frmYC.btnApply.PerformClick()
            cadYC.SaveLAS(Path.Combine(sLayouts, "Saved Twice_45.lyt"))
            Dim asLayouts = Directory.GetFiles(sLayouts)

            ' Opened with its fabric, then saved twice, each time replacing it.
            cadYC.ClearDrawing()
            Forms.frmYCOpen.Show()
            Forms.frmYCOpen.lstLayouts.SelectedItem = "Saved Twice_45.lyt"
            DialogAnswers.Enqueue(MsgNo)
            Forms.frmYCOpen.btnOpen.PerformClick()
            Pump()
            For iSave = 1 To 2
                DialogAnswers.Enqueue(MsgYes)
                ClickItem(frmYC.btnSave)
                Assert.Equal("Saved Twice_45.lyt has been saved to Layouts folder.", DialogTexts.Last())
            Next
            Assert.Equal(asLayouts, Directory.GetFiles(sLayouts))
            Assert.Equal("", TakeLoggedErrors())
        Finally
            DialogAnswers.Clear()
            gbRetailMode = False
            For Each sFile In Directory.GetFiles(sLayouts, "Saved Twice*")
                File.Delete(sFile)
            Next
        End Try
    End Sub

End Class
