Imports System.IO
Imports cyneRia

''' <summary>
''' A style's design summary and defaults summary: written to Contents\HTML for the chosen style and
''' shown and printed on frmPrint; frmSave writes its documents in retail mode only.
''' </summary>
Public Class SummaryTests

    ''' <summary>
    ''' Every summary test reads its page from this folder under gsSystemPath, as Summary.html or
    ''' Defaults.html.
    ''' </summary>
    Private ReadOnly Property sHTMLFolder As String
        Get
            Return Path.Combine(gsSystemPath, "Contents", "HTML")
        End Get
    End Property

    <Fact>
    Public Sub PrintScreensSummaryTabWritesTheStylesSummaryAndPrintsIt()
        GuideSheetTests.OpenStyle("T1100-W", 2)
        ' Deleting the page and the back image first means the reads below can only see what this
        ' run writes, and not a file left by an earlier test. File.Delete does nothing when the
        ' file is absent.
        Dim sSummary = Path.Combine(sHTMLFolder, "Summary.html")
        File.Delete(sSummary)
        File.Delete(Path.Combine(gsSystemPath, "Contents", "Images", "Temp_Back.png"))
        GuideSheetTests.ClickBarItem(Forms.frmTops, Forms.frmTops.tbPrint)
        Dim frmShown = Forms.frmPrint
        ' Bringing the Summary tab of frmPrint to the front is what writes Summary.html, so the
        ' page is read only after this selection and the pump.
        frmShown.tabAll.SelectedTabPage = frmShown.tabSummary
        Pump()

        Assert.Equal("", TakeLoggedErrors())
        Dim sPage = File.ReadAllText(sSummary)
        For Each sSetting In {"Style Summary: T1100-W", ">Front Neckline:<", ">Jewel<", ">Sleeve Style:<", ">Set In<", ">" & udtMeas.ChartName & "<"}
            Assert.Contains(sSetting, sPage)
        Next
        ' The pattern takes any path before the file name, so the check holds wherever the image
        ' folder lies.
        Assert.Matches("<img src=""[^""]*Temp_Back\.png""", sPage)
        Assert.Equal("", GuideSheetTests.MarkupFaults(sSummary))
        ' The sleeve rows: its hem shape's name, and a cap a little longer than the armhole it is set in.
        Assert.Matches(">Sleeve Hemline Shape:<.*\s*<td>\s*<div class=""textData"">Straight<", sPage)
        ' The capture takes the text of the first textData cell after the label: ".*" stays on the
        ' label's line and "\s*" crosses to the next cell. An empty capture makes CDbl throw and
        ' fails the test. A value such as 1.25 passes, because InRange includes both ends, 0.5 and
        ' 2.
        Dim dCapEase = CDbl(Text.RegularExpressions.Regex.Match(sPage, ">Sleeve Cap Ease:<.*\s*<td>\s*<div class=""textData"">([^<]*)<").Groups(1).Value)
        Assert.InRange(dCapEase, 0.5, 2)

        Dim sChart = udtMeas.ChartName
        ' The chart name is changed only around the print click and put back in Finally, even if
        ' the click throws, because later tests share udtMeas.
        udtMeas.ChartName = "Jane Doe"
        Try
            GuideSheetTests.ClickBarItem(frmShown, frmShown.btnPrintSummary)
        Finally
            udtMeas.ChartName = sChart
        End Try
        Assert.Equal("", TakeLoggedErrors())
        ' Last throws on an empty list, so the print must have shown at least one dialog.
        Assert.StartsWith("Print", DialogTexts.Last)
        Assert.Contains("Style Summary: T1100-W", frmShown.rtfEdit.Text)
        Assert.Contains("Jane Doe", frmShown.rtfEdit.Text)
        ' The footer must hold exactly these two parts in this order: the style name, then the
        ' page counter.
        Assert.Equal({"T1100-W", "Page [Page #] of [Pages #]"}, frmShown.PrintableComponentLink1.PageHeaderFooter.Footer.Content.ToArray())
        GuideSheetTests.LeaveStyle(frmShown, frmShown.btnBack, Forms.frmTops, Forms.frmTops.tbHome)
    End Sub

    <Fact>
    Public Sub StyleScreensDefaultsTabWritesTheDefaultsSummary()
        GuideSheetTests.OpenStyle("T1100-W", 2)
        Dim sDefaults = Path.Combine(sHTMLFolder, "Defaults.html")
        File.Delete(sDefaults)
        ' Index 2 is the defaults tab on frmTops, and selecting it writes Defaults.html.
        Forms.frmTops.tabPatterns.SelectedTabPageIndex = 2

        Assert.Equal("", TakeLoggedErrors())
        Dim sPage = File.ReadAllText(sDefaults)
        Assert.Contains("Defaults Summary: T1100-W", sPage)
        Assert.Contains(">Armhole Depth:<", sPage)
        Assert.Equal("", GuideSheetTests.MarkupFaults(sDefaults))
        ' The first tab is selected again before going home, so frmTops is left showing the tab it
        ' opened on.
        Forms.frmTops.tabPatterns.SelectedTabPageIndex = 0
        GuideSheetTests.ClickBarItem(Forms.frmTops, Forms.frmTops.tbHome)
    End Sub

    ''' <summary>
    ''' The infants', children's and men's Style Summary tabs write their style's summary, with the
    ''' rows of the women's sections they call (seams and ease, body measurements) on the same page.
    ''' </summary>
    <Theory>
    <InlineData("frmInfants", ">Infants<")>
    <InlineData("frmJumpsuits", "Style Summary: D1101-C")>
    <InlineData("frmTops", ">Front Neckline:<")>
    Public Sub StyleSummaryTabWritesTheWomensSectionsOnItsPage(sForm As String, sOwnRow As String)
        Dim frm As Form
        ' The men's top needs the men's body type (1) and sample chart before it opens. The other
        ' screens get their body type and chart from OpenScreen.
        If sForm = "frmTops" Then
            udtGlobal.BodyType = 1
            GetDataSources()
            udtMeas.ChartName = "Men Sample"
            LoadMeasurementChart()
            GuideSheetTests.OpenStyle("T1100-M", 2)
            frm = Forms.frmTops
        Else
            frm = StyleScreensTests.OpenScreen(sForm)
        End If
        Try
            Dim sSummary = Path.Combine(sHTMLFolder, "Summary.html")
            File.Delete(sSummary)
            Dim tabPatterns = DirectCast(frm.Controls.Find("tabPatterns", True)(0), DevExpress.XtraTab.XtraTabControl)
            tabPatterns.SelectedTabPage = DirectCast(frm.Controls.Find("tabSummary", True)(0), DevExpress.XtraTab.XtraTabPage)

            Assert.Equal("", TakeLoggedErrors())
            Dim sPage = File.ReadAllText(sSummary)
            Assert.Equal("", GuideSheetTests.MarkupFaults(sSummary))
            ' The title is built from udtStyle.StyleName after opening, so it matches whichever
            ' style the screen loaded.
            For Each sSetting In {"Style Summary: " & udtStyle.StyleName, sOwnRow, ">Seam Allowance:<", "Body Measurements"}
                Assert.Contains(sSetting, sPage)
            Next
        Finally
            ' For tops, Home leaves the screen and frm becomes Nothing, so CloseScreen disposes
            ' nothing. CloseScreen still puts back body type 0 and the women's sample chart that
            ' this case changed.
            If sForm = "frmTops" Then GuideSheetTests.ClickBarItem(Forms.frmTops, Forms.frmTops.tbHome) : frm = Nothing
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>Behind the licence gate the program runs in evaluation mode: Save writes no documents.</summary>
    <Fact>
    Public Sub SaveScreenWritesNoDocumentsInEvaluationMode()
        GuideSheetTests.OpenStyle("T1100-W", 2)
        ' This test relies on the program not being in retail mode here.
        Assert.False(gbRetailMode)
        GuideSheetTests.ClickBarItem(Forms.frmTops, Forms.frmTops.tbSave)
        GuideSheetTests.ClickBarItem(Forms.frmSave, Forms.frmSave.btnSave)

        Assert.Equal("", TakeLoggedErrors())
        ' The search pattern matches any file whose name starts with the style name. GetFiles
        ' throws if the Summaries folder does not exist.
        Assert.Empty(Directory.GetFiles(Path.Combine(gsSystemPath, "Summaries"), "T1100-W*"))
        Assert.False(Forms.frmSaveNext.Visible)
        GuideSheetTests.LeaveStyle(Forms.frmSave, Forms.frmSave.btnCancel, Forms.frmTops, Forms.frmTops.tbHome)
        Assert.Equal("", TakeLoggedErrors())
    End Sub

    ''' <summary>
    ''' A top with a hemline treatment and an integrated pocket: its Summary tab lists each of them
    ''' once, the pocket only as the pocket that was picked.
    ''' </summary>
    <Fact>
    Public Sub TopsSummaryListsItsHemlineTreatmentAndPocketOnce()
        GuideSheetTests.OpenStyle("T1100-W", 2)
        ' Each value is saved before it is overridden. Treatment and lower pocket keep both their
        ' number and their text; the upper pocket and the flaps keep only their text.
        Dim iTreatment = udtStyle.HemlineTreatment, sTreatment = udtStyleText.HemlineTreatment
        Dim iLPocket = udtStyle.LPocket, sLPocket = udtStyleText.LPocket, sUPocket = udtStyleText.UPocket
        Dim sLFlap = udtStyleText.LFlap, sUFlap = udtStyleText.UFlap
        udtStyle.HemlineTreatment = 1
        udtStyleText.HemlineTreatment = "Ruffles"
        udtStyle.LPocket = 1
        udtStyleText.LPocket = "Welt"
        udtStyleText.UPocket = "No Pocket"
        udtStyleText.LFlap = "No Flap"
        udtStyleText.UFlap = "No Flap"
        Dim sPage As String
        Try
            Dim sSummary = Path.Combine(sHTMLFolder, "Summary.html")
            File.Delete(sSummary)
            Forms.frmTops.tabPatterns.SelectedTabPage = Forms.frmTops.tabSummary
            ' If this read throws, Finally still restores the style and the exception ends the
            ' test, so sPage is never used unassigned.
            sPage = File.ReadAllText(sSummary)
        Finally
            ' Restoring in Finally keeps later tests, which share udtStyle and udtStyleText, from
            ' seeing the ruffles and welt pocket.
            udtStyle.HemlineTreatment = iTreatment
            udtStyleText.HemlineTreatment = sTreatment
            udtStyle.LPocket = iLPocket
            udtStyleText.LPocket = sLPocket
            udtStyleText.UPocket = sUPocket
            udtStyleText.LFlap = sLFlap
            udtStyleText.UFlap = sUFlap
            Forms.frmTops.tabPatterns.SelectedTabPageIndex = 0
        End Try

        Assert.Equal("", TakeLoggedErrors())
        ' Counting the matches, not just finding one, catches a section written twice; a repeated
        ' row would give 2.
        Assert.Equal(1, Text.RegularExpressions.Regex.Matches(sPage, ">Hemline:<").Count)
        Assert.Equal(1, Text.RegularExpressions.Regex.Matches(sPage, ">Ruffle Width:<").Count)
        Assert.Equal(1, Text.RegularExpressions.Regex.Matches(sPage, ">Integrated Pocket Style:<").Count)
        ' Only "Welt" may follow the pocket label, so the picked lower pocket is listed and the
        ' upper "No Pocket" is not shown in its place.
        Assert.Matches(">Integrated Pocket Style:<.*\s*<td>\s*<div class=""textData"">Welt<", sPage)
        GuideSheetTests.ClickBarItem(Forms.frmTops, Forms.frmTops.tbHome)
    End Sub

    ''' <summary>
    ''' A skirt whose lower style is Yoked, with a gathered yoke: its Summary tab lists the yoke's
    ''' style and depth and the skirt's gathers.
    ''' </summary>
    <Fact>
    Public Sub YokedSkirtsSummaryListsItsYokeAndGathers()
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        ' Only the text fields are changed here; the summary rows are checked against these texts
        ' alone.
        Dim sLStyle = udtStyleText.LStyle, sLYoke = udtStyleText.LYoke
        udtStyleText.LStyle = "Yoked"
        udtStyleText.LYoke = "Gathered"
        Try
            Dim sSummary = Path.Combine(sHTMLFolder, "Summary.html")
            File.Delete(sSummary)
            Forms.frmSkirts.tabPatterns.SelectedTabPage = Forms.frmSkirts.tabSummary

            Assert.Equal("", TakeLoggedErrors())
            Dim sPage = File.ReadAllText(sSummary)
            Assert.Matches(">Yoke Style:<.*\s*<td>\s*<div class=""textData"">Gathered<", sPage)
            For Each sRow In {">Yoke Depth:<", ">Skirt Gathers:<"}
                Assert.Contains(sRow, sPage)
            Next
        Finally
            ' The lower style and yoke are put back before CloseScreen redraws the women's styles.
            udtStyleText.LStyle = sLStyle
            udtStyleText.LYoke = sLYoke
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

End Class
