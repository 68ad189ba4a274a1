Imports cyneRia

''' <summary>
''' The fit defaults screen (frmDefaults): the defaults of the current chart saved, read back as a
''' new start reads them, and deleted again by Reset.
''' </summary>
Public Class DefaultsTests

    <Fact>
    Public Sub DefaultsAreSavedReadBackAfterAStartAndResetDeletesThem()
        EnterProgram()
        Dim udtBefore = udtDefault
        GarmentToolbars("tbDefaults")
        Pump()
        Dim frm = Forms.frmDefaults
        Assert.Equal("", TakeLoggedErrors())
        DialogTexts.Clear()

        frm.cmbArmhole.Text = "0.75"
        frm.cmbNeckWidth.Text = "0.25"
        frm.seFArmUpDown.Text = "2"
        frm.chkWildCut.Checked = True
        ChartTests.Click(frm, frm.tbSave)
        Assert.Equal("", TakeLoggedErrors())
        Assert.Contains("Default settings have been saved.", DialogTexts)

        ' A new start reads the chart's record.
        udtDefault = New Defaults
        LoadDefaultsRecord()
        Assert.Equal(0.75, udtDefault.ArmDrop)
        Assert.Equal(0.25, udtDefault.NeckWidth)
        Assert.Equal(2.0, udtDefault.FChestLevel)
        Assert.True(udtDefault.WildCut)

        DialogAnswers.Enqueue(2)
        ChartTests.Click(frm, frm.tbReset)
        Assert.False(CheckforDefaultsRecord())
        Assert.Equal("", TakeLoggedErrors())

        frm.Dispose()
        udtDefault = udtBefore
    End Sub

    ''' <summary>
    ''' The pants' defaults (garment type 6, which hides the first page) open on the pants page,
    ''' shown and to the front with its controls.
    ''' </summary>
    <Fact>
    Public Sub PantsDefaultsOpenOnThePantsPageShown()
        GuideSheetTests.OpenStyle("P1100-W", 6)
        GuideSheetTests.ClickBarItem(Forms.frmPants, Forms.frmPants.tbDefaults)
        Dim frm = Forms.frmDefaults
        Assert.Same(frm.tabHemline, frm.tabAll.SelectedTabPage)
        Assert.True(frm.tabHemline.Visible, "page")
        Assert.True(frm.grpCrotch.Visible, "controls")
        Assert.Equal("", TakeLoggedErrors())
        GuideSheetTests.LeaveStyle(frm, frm.tbDone, Forms.frmPants, Forms.frmPants.tbHome)
    End Sub

End Class
