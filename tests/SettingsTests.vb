Imports cyneRia

''' <summary>
''' The program settings screen (frmSettings): settings saved and read back as a new start reads
''' them, and the licensed patterns tab, whose download the licence server refuses.
''' </summary>
Public Class SettingsTests

    ''' <summary>Opens the settings screen from the home screen's button, as the user does.</summary>
    Private Shared Function OpenSettingsScreen(btnOnHome As Func(Of frmWelcome, Button)) As frmSettings
        EnterProgram()
        gsFormFlag = "frmWelcome"
        ShowForm()
        btnOnHome(Forms.frmWelcome).PerformClick()
        Pump()
        Return Forms.frmSettings
    End Function

    ''' <summary>Clicks a check box or option as the mouse does.</summary>
    Private Shared Sub ClickOption(chk As CheckBox)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(chk, {EventArgs.Empty})
        Pump()
    End Sub

    <Fact>
    Public Sub SettingsAreSavedAndReadBackAfterAStart()
        Dim frm = OpenSettingsScreen(Function(f) f.btnSettings)
        Dim udtGlobalBefore = udtGlobal, udtTextBefore = udtText, udtPrintBefore = udtPrint
        Assert.Equal("", TakeLoggedErrors())
        DialogTexts.Clear()

        Try
            frm.chkAutoUpdate.Checked = True
            frm.chkAllToBlack.Checked = True
            ClickOption(frm.optUnits1)
            ClickOption(frm.optLineWidth3)
            Dim sFont = frm.cboFont.Properties.Items.Cast(Of Object)().Select(Function(o) o.ToString()).First(Function(s) s <> udtText.FontName)
            frm.cboFont.SelectedIndex = frm.cboFont.Properties.Items.IndexOf(sFont)
            ChartTests.Click(frm, frm.btnSave)
            Assert.Equal("", TakeLoggedErrors())
            Assert.Contains("Settings have been saved.", DialogTexts)

            ' A new start reads them from the Settings row.
            udtGlobal.AutoUpdate = False : udtGlobal.iUnits = 0 : udtPrint.AllToBlack = False
            udtPrint.LineWidth = 0 : udtText.FontName = ""
            LoadSettings()
            Assert.True(udtGlobal.AutoUpdate)
            Assert.True(udtPrint.AllToBlack)
            Assert.Equal(1, udtGlobal.iUnits)
            Assert.Equal(2.54, udtGlobal.dUnits)
            Assert.Equal(2, udtPrint.LineWidth)
            Assert.Equal(sFont, udtText.FontName)
        Finally
            ' The settings as they were.
            frm.Dispose()
            udtGlobal = udtGlobalBefore : udtText = udtTextBefore : udtPrint = udtPrintBefore
            UpdateSettings()
        End Try
        ' Flags saved as False read back False.
        udtGlobal.AutoUpdate = True : udtPrint.AllToBlack = True
        LoadSettings()
        Assert.False(udtGlobal.AutoUpdate)
        Assert.False(udtPrint.AllToBlack)
        Assert.Equal("", TakeLoggedErrors())
    End Sub

    <Fact>
    Public Sub TheTextHeightShowsInCentimetres()
        EnterProgram()
        Dim udtGlobalBefore = udtGlobal, udtTextBefore = udtText
        udtGlobal.iUnits = 1 : udtGlobal.dUnits = 2.54 : udtText.TextHeight = 0.5
        Try
            Dim frm = OpenSettingsScreen(Function(f) f.btnSettings)
            Assert.Equal(1.27, CDbl(frm.cboHeight.Text), 6)
            Assert.Equal("", TakeLoggedErrors())
            frm.Dispose()
        Finally
            udtGlobal = udtGlobalBefore : udtText = udtTextBefore
        End Try
    End Sub

    <Fact>
    Public Sub LicensedPatternsListIsEmptyAndTheirDownloadIsRefused()
        ' A licensed program with a connection may ask the licence server for its patterns.
        gbInternetConnection = True : gbRetailMode = True
        Try
            Dim frm = OpenSettingsScreen(Function(f) f.btnPatterns)
            DialogTexts.Clear()
            Assert.Same(frm.tabNewPatterns, frm.tabAll.SelectedTabPage)
            Assert.Equal(0, frm.lstPatterns.Items.Count)
            Assert.Equal("", TakeLoggedErrors())

            frm.btnPatternsUpdate.PerformClick()
            Pump()
            Assert.Contains("The program was unable to download purchased patterns.  Please contact technical support for assistance.", DialogTexts)
            Assert.Equal(0, frm.lstPatterns.Items.Count)
            Assert.Equal("", TakeLoggedErrors())
            frm.Dispose()
        Finally
            gbInternetConnection = False : gbRetailMode = False
        End Try
    End Sub

End Class
