Imports System.IO
Imports cyneRia

''' <summary>
''' The measurement chart screen (frmMeasure): the list of charts, a new chart saved, opened and
''' deleted, each read back as a new start reads it (LoadSettings, the chart list, the Charts row),
''' and the help of the measurement box in focus.
''' </summary>
Public Class ChartTests

    ''' <summary>
    ''' Opens the chart screen as the main window's Charts button does from home, before a garment
    ''' is chosen (a garment type asks only for its own measurements).
    ''' </summary>
    Private Shared Function OpenChartScreen() As frmMeasure
        EnterProgram()
        giGarmentType = 0
        GarmentToolbars("tbCharts")
        Pump()
        Return Forms.frmMeasure
    End Function

    ''' <summary>Closes the chart screen, as leaving it for another screen does.</summary>
    Private Shared Sub CloseChartScreen()
        Forms.frmMeasure.Dispose()
        Pump()
    End Sub

    ''' <summary>Types a whole chart into the screen.</summary>
    Private Shared Sub EnterChart(frm As frmMeasure, sName As String, dChest As Double)
        frm.txtName.Text = sName
        frm.txtChest.Text = dChest.ToString()
        frm.txtCb.Text = "16"
        frm.txtBWidth.Text = "15"
        frm.txtNeck.Text = "14"
        frm.txtBicep.Text = "11.5"
        frm.txtWaist.Text = "30"
        frm.txtHip.Text = "40"
        frm.txtCrotchLength.Text = "28"
        frm.txtHeight.Text = "66"
        frm.cmbBraSize.Text = "C"
        frm.rtfNotes.Text = "taken in the morning"
    End Sub

    ''' <summary>Clicks the tool strip item that shows a bar item on the form, as the user does.</summary>
    Friend Shared Sub Click(frmOn As Form, biItem As DevExpress.XtraBars.BarItem)
        Dim stkControls As New Stack(Of Control)({frmOn})
        Do While stkControls.Count > 0
            Dim ctl = stkControls.Pop()
            If TypeOf ctl Is ToolStrip Then
                For Each tsi As ToolStripItem In DirectCast(ctl, ToolStrip).Items
                    If tsi.Text = biItem.Caption Then tsi.PerformClick() : Pump() : Return
                Next
            End If
            For Each ctlChild As Control In ctl.Controls : stkControls.Push(ctlChild) : Next
        Loop
        Throw New ArgumentException(biItem.Caption)
    End Sub

    Private Shared Function ListedCharts(frm As frmMeasure) As List(Of String)
        Return frm.lstCharts.Items.Cast(Of Object)().Select(Function(o) o.ToString()).ToList()
    End Function

    <Fact>
    Public Sub ChartIsSavedOpenedAgainAndDeletedAcrossAStart()
        Dim frm = OpenChartScreen()
        Assert.Contains("Women Sample", ListedCharts(frm))
        Assert.DoesNotContain("Men Sample", ListedCharts(frm))

        Click(frm, frm.btnNew)
        EnterChart(frm, "TestChart", 37.5)
        ' A picture picked for the first photo, as btnOpen0's file dialog hands it on.
        Dim sPicked = Path.Combine(Path.GetTempPath(), "p2data_photo.png")
        Using bmp As New Bitmap(480, 360) : bmp.Save(sPicked) : End Using
        udtMeas.Photo1 = "TestChart_Photo1.png"
        OpenMeasPhoto(1, gsSystemPath & "\Charts\Photos\", udtMeas.Photo1, sPicked)
        Click(frm, frm.btnSave)
        Assert.Equal("", TakeLoggedErrors())
        Assert.Contains("TestChart", ListedCharts(frm))
        Assert.Contains("<img src=""" & gsSystemPath & "\Charts\Photos\TestChart_Photo1.png""", File.ReadAllText(gsMeasChartHTML))

        ' A new start: the settings name the chart, and LoadSettings reads its row.
        CloseChartScreen()
        udtMeas = New Measures
        LoadSettings()
        Assert.Equal("TestChart", udtMeas.ChartName)
        Assert.Equal(37.5, udtMeas.ChestCir)
        Assert.Equal(66.0, udtMeas.Height)
        Assert.Equal("C", udtMeas.BraCupSize)

        ' The screen opens it again with its values.
        frm = OpenChartScreen()
        Assert.Equal("TestChart", frm.txtName.Text)
        Assert.Equal("37.5", frm.txtChest.Text)
        Assert.Equal("28", frm.txtCrotchLength.Text)
        Assert.Equal("taken in the morning", frm.rtfNotes.Text)
        Assert.Equal(New Size(240, 180), frm.picPhoto1.Image.Size)

        ' Deleted with its fit defaults (deleting is for a licensed program).
        SaveDefaultsRecord()
        gbRetailMode = True
        Try
            frm.lstCharts.SelectedItem = "TestChart"
            DialogAnswers.Enqueue(2)
            Click(frm, frm.btnDelete)
        Finally
            gbRetailMode = False
        End Try
        Assert.DoesNotContain("TestChart", ListedCharts(frm))
        udtMeas.ChartName = "TestChart"
        Assert.False(CheckForMeasurementRecord())
        Assert.False(CheckforDefaultsRecord())
        Assert.Equal("", TakeLoggedErrors())

        ' Back to the sample chart, as the settings had it.
        frm.lstCharts.SelectedItem = "Women Sample"
        Click(frm, frm.btnOpen)
        CloseChartScreen()
        File.Delete(Path.Combine(gsSystemPath, "Charts", "TestChart_Chart.pdf"))
        File.Delete(Path.Combine(gsSystemPath, "Charts", "Photos", "TestChart_Photo1.png"))
        File.Delete(sPicked)
    End Sub

    <Fact>
    Public Sub SaveRefusesSampleNamesAndGapsAndUpdatesANameAlreadyThereInItsUnits()
        Dim frm = OpenChartScreen()
        DialogTexts.Clear()
        EnterChart(frm, "MySample", 36)
        Click(frm, frm.btnSave)
        Assert.Contains("The sample charts cannot be changed.", DialogTexts)
        Assert.False(CheckForMeasurementRecord())

        EnterChart(frm, "TestChart2", 36)
        frm.txtHip.Text = ""
        Click(frm, frm.btnSave)
        Assert.Contains("A measurement must be entered in every text box.", DialogTexts)
        Assert.False(CheckForMeasurementRecord())

        ' Entered in centimetres: listed with the centimetre charts only, and saved in inches.
        Click(frm, frm.lblUnits)
        EnterChart(frm, "TestChart2", 90)
        Click(frm, frm.btnSave)
        Assert.Equal({"TestChart2"}, ListedCharts(frm))
        EnterChart(frm, "TestChart2", 95)
        Click(frm, frm.btnSave)
        Click(frm, frm.lblUnits)
        Assert.Equal({"TestChart2"}, ListedCharts(frm))
        udtMeas = New Measures With {.ChartName = "TestChart2"}
        LoadMeasurementChart()
        Assert.Equal(38.0, udtMeas.ChestCir)
        Assert.Equal(1, udtMeas.Units)

        ' Without a licence the chart stays.
        frm.lstCharts.SelectedItem = "TestChart2"
        Click(frm, frm.btnDelete)
        Assert.Contains("This program is running in evaluation mode.  Deleting measurement charts has been disabled.", DialogTexts)
        Assert.True(CheckForMeasurementRecord())
        Assert.Equal("", TakeLoggedErrors())

        DeleteMeasurementRecord()
        frm.lstCharts.SelectedItem = "Women Sample"
        Click(frm, frm.btnOpen)
        CloseChartScreen()
        File.Delete(Path.Combine(gsSystemPath, "Charts", "TestChart2_Chart.pdf"))
    End Sub

    <Fact>
    Public Sub FocusingAMeasurementBoxShowsItsHelp()
        Dim frm = OpenChartScreen()
        For Each udtBox In {(frm.txtBicep, "Bicep Circumference"), (frm.txtWaist, "Natural Waist Circumference"), (frm.txtHip, "Hip Circumference"), (frm.txtCrotchLength, "Crotch Length")}
            udtBox.Item1.Focus()
            Pump()
            Assert.Contains("<h1>" & udtBox.Item2 & "</h1>", File.ReadAllText(gsMeasHelpHTML))
        Next
        CloseChartScreen()
    End Sub

    <Fact>
    Public Sub UnitsItemShowsTheUnitsItSwitchesTo()
        Dim frm = OpenChartScreen()
        Click(frm, frm.lblUnits)
        Assert.Equal(1, udtGlobal.iUnits)
        Assert.Equal("Units: CM", frm.lblUnits.Caption)
        Click(frm, frm.lblUnits)
        Assert.Equal(0, udtGlobal.iUnits)
        Assert.Equal("Units: IN", frm.lblUnits.Caption)
        CloseChartScreen()
    End Sub

    <Fact>
    Public Sub PrintInEvaluationModeSaysItIsDisabledAndPrintsNothing()
        Dim frm = OpenChartScreen()
        DialogTexts.Clear()
        Click(frm, frm.btnPrint)
        Assert.Equal({"This program is running in evaluation mode.  Printing has been disabled."}, DialogTexts)
        CloseChartScreen()
    End Sub

    <Fact>
    Public Sub AChartDatabaseWithoutATableOrColumnShowsTheErrorAndTheScreensGoOn()
        EnterProgram()
        Dim sOld = Path.Combine(Path.GetTempPath(), "p2data_old.sdf")
        File.Copy(Path.Combine(gsSystemPath, "Databases", "eCharts.sdf"), sOld, True)
        Process.Start("sqlite3", """" & sOld & """ ""DROP TABLE Defaults; ALTER TABLE Charts DROP COLUMN Image1Data;""").WaitForExit()
        gsChartsData = "Data Source=" & sOld & ";Password =YOUR_SHARED_DB_PASSWORD;"
        Try
            Dim frm = OpenChartScreen()
            Assert.Contains("Women Sample", ListedCharts(frm))
            Assert.Contains("Image1Data", TakeLoggedErrors())

            GarmentToolbars("tbDefaults")
            Pump()
            Assert.True(Forms.frmDefaults.Visible)
            Assert.Contains("no such table: Defaults", TakeLoggedErrors())
            Forms.frmDefaults.Dispose()
        Finally
            GetDataSources()
            File.Delete(sOld)
        End Try
    End Sub

    <Fact>
    Public Sub TheSheetsOfAWomansChartShowTheBraCupSize()
        Dim frm = OpenChartScreen()
        Try
            Dim sLabel = "<div class=""textLabel"">Bra Cup Size:</div>"
            PrintBlankMeasurementChartHTML()
            Assert.Contains(sLabel, File.ReadAllText(gsMeasChartHTML))
            PrintMeasurementsHTML()
            Dim sSheet = File.ReadAllText(gsMeasChartHTML)
            Assert.Contains(sLabel, sSheet)
            Assert.StartsWith(sLabel & "</td>" & vbNewLine & "<td>" & vbNewLine & "<div class=""textData"">B</div>", sSheet.Substring(sSheet.IndexOf(sLabel)))
            Assert.Equal("", TakeLoggedErrors())
        Finally
            CloseChartScreen()
        End Try
    End Sub

End Class
