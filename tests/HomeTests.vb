Imports System.Reflection
Imports cyneRia

''' <summary>
''' The home screen frmWelcome (body type, garment type and the screens it opens) and frmMain's
''' garment toolbar.
''' </summary>
Public Class HomeTests

    ''' <summary>
    ''' Closes every screen and opens the one sFormFlag names, as ShowForm does for the screens'
    ''' buttons. What the opened screen logs while loading belongs to that screen, not to the test.
    ''' </summary>
    Private Sub OpenScreen(Optional sFormFlag As String = "frmWelcome")
        ' EnterProgram starts the program on its first call only, so OpenScreen can run many times
        ' in one test and each later call reuses the same frmMain.
        EnterProgram()
        ' Closing every screen first leaves ShownScreen's Single with exactly the screen that
        ' ShowForm opens from gsFormFlag.
        CloseScreens()
        gsFormFlag = sFormFlag
        ShowForm()
        Pump()
        ' Pump lets the screen finish loading; clearing the dialogs and the log afterwards keeps
        ' what loading showed or logged out of the test's asserts.
        DialogTexts.Clear()
        TakeLoggedErrors()
    End Sub

    Private Sub CloseScreens()
        For Each frmChild In Forms.frmMain.MdiChildren
            frmChild.Dispose()
        Next
        ' frmHelp is not one of frmMain's MDI children, so it is disposed on its own; the next
        ' Forms.frmHelp is then a fresh instance.
        Forms.frmHelp.Dispose()
    End Sub

    Private Function ShownScreen() As String
        ' Single throws when no child or more than one child is visible, so every check through it
        ' also proves that exactly one screen shows.
        Return Forms.frmMain.MdiChildren.Single(Function(frmChild) frmChild.Visible).Name
    End Function

    <Fact>
    Public Sub GarmentAndBodyTypeOpenTheStyleCatalogOfTheBodyType()
        Try
            giGarmentType = 0
            OpenScreen()
            Forms.frmWelcome.cboGarment.SelectedIndex = 5
            Pump()
            Assert.Equal("frmCatalog", ShownScreen())
            Assert.Contains("P1100-W", Forms.frmCatalog.navbarGarments.Items.Cast(Of DevExpress.XtraNavBar.NavBarItem)().Select(Function(nbi) CStr(nbi.Tag)))

            OpenScreen()
            ' Collection index 1 switches the body type to Men, which moves the styles database
            ' and the drawings folder, so the catalog then holds only T1100-M.
            Forms.frmWelcome.cboCollection.SelectedIndex = 1
            Pump()
            Assert.Equal(1, udtGlobal.BodyType)
            Assert.Equal("Men", udtGlobal.sBodyType)
            Assert.EndsWith("\Databases\eMStyles.sdf;Password =YOUR_SHARED_DB_PASSWORD;", gsStylesData)
            Assert.EndsWith("\Drawings\Men\", gsDrawingsPath)
            Assert.Equal("frmCatalog", ShownScreen())
            Assert.Equal({"T1100-M"}, Forms.frmCatalog.navbarGarments.Items.Cast(Of DevExpress.XtraNavBar.NavBarItem)().Select(Function(nbi) CStr(nbi.Tag)))
            ' No style screen opens without a style: nothing is logged.
            Assert.Equal("", TakeLoggedErrors())
        Finally
            ' The Finally puts body type 0 back and reruns the name, data source and settings
            ' steps, so a failed assert never leaves the Men paths to later tests.
            CloseScreens()
            udtGlobal.BodyType = 0
            SetBodyTypeName()
            GetDataSources()
            UpdateSettings()
        End Try
    End Sub

    <Fact>
    Public Sub HomeButtonsOpenTheirScreensInTheMainWindow()
        ' Each entry is "button screen"; btnPatterns comes last, so the tab check after the loop
        ' sees the settings it opened.
        For Each sButtonScreen In {"btnCatalog frmCatalog", "btnMeasure frmMeasure", "btnReprint frmReprint",
                                   "btnYardage frmYardage", "btnSettings frmSettings", "btnPatterns frmSettings"}
            Dim sPair = sButtonScreen.Split(" "c)
            OpenScreen()
            Dim frmHome = Forms.frmWelcome
            DirectCast(frmHome.Controls.Find(sPair(0), True).Single(), Button).PerformClick()
            Pump()
            ' Home disposes itself when it leaves, which is why OpenScreen runs again on each
            ' round.
            Assert.True(frmHome.IsDisposed, sPair(0))
            Assert.Equal(sPair(1), gsFormFlag)
            Assert.Equal(sPair(1), ShownScreen())
            Assert.Empty(DialogTexts)
            Assert.Equal("", TakeLoggedErrors())
        Next
        ' Add Patterns opens the settings on their Patterns tab.
        Assert.Equal(1, Forms.frmSettings.tabAll.SelectedTabPageIndex)
        CloseScreens()
    End Sub

    <Fact>
    Public Sub GarmentToolbarButtonsReachWhatGarmentToolbarsDoesFromAStyleScreen()
        ' OnButtonClick is protected, so reflection raises the toolbar's ButtonClick as a real
        ' click would.
        Dim mClick = GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' Button, the screen shown after it, and the start of the dialog it shows.
        For Each sCase In {"tbHome frmWelcome", "tbCharts frmMeasure", "tbDefaults frmDefaults",
                           "tbSave frmPants This program is running in evaluation mode.", "tbPrint frmPrint",
                           "tbGuideSheet frmGuideSheet", "tbZoomAll frmPants", "tbZoomWin frmPants",
                           "tbFullScreen frmFullScreen", "tbDecimal frmPants Decimal Chart",
                           "tbEase frmPants Ease Chart", "tbHelp frmPants"}
            ' A limit of 3 keeps the dialog's text, spaces and all, as one part; two parts mean no
            ' dialog is expected.
            Dim sPart = sCase.Split({" "c}, 3)
            OpenScreen("frmPants")
            Assert.True(Forms.frmMain.tbGarmentType.Visible)
            mClick.Invoke(Forms.frmMain.tbGarmentType, {New ToolBarButtonClickEventArgs(Forms.frmMain.tbGarmentType.Buttons(sPart(0)))})
            Pump()
            Assert.Equal(sPart(1), ShownScreen())
            If sPart.Length = 3 Then Assert.StartsWith(sPart(2), DialogTexts.Single()) Else Assert.Empty(DialogTexts)
            Assert.Equal("", TakeLoggedErrors())
        Next
        ' tbHelp, the last case, leaves frmHelp open beside frmPants, which ShownScreen still
        ' reports.
        Assert.True(Forms.frmHelp.Visible)
        GarmentToolbars("tbHome")
        Pump()
        Assert.False(Forms.frmMain.tbGarmentType.Visible)
        CloseScreens()
        ' gbFullScreenFlag is cleared so it does not carry into later tests.
        gbFullScreenFlag = False
    End Sub

End Class
