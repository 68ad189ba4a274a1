Imports System.IO
Imports System.Text.RegularExpressions
Imports cyneRia

''' <summary>
''' A style's guide sheet: tbGuideSheet on the style screen writes GuideSheet.html for the style and
''' frmGuideSheet shows it in rtfEdit and prints it. Also holds the helpers that the help and
''' summary tests share: opening a style as the catalog does, clicking a bar item, checking a page.
''' </summary>
Public Class GuideSheetTests

    Private ReadOnly Property sGuideSheet As String
        Get
            Return Path.Combine(gsSystemPath, "Contents", "HTML", "GuideSheet.html")
        End Get
    End Property

    <Fact>
    Public Sub GuideSheetButtonShowsTheStylesStepsAndPrintsThemWithTheFooter()
        OpenStyle("T1100-W", 2)
        File.Delete(sGuideSheet)
        File.Delete(Path.Combine(gsSystemPath, "Contents", "Images", "Temp_Front.png"))
        ClickBarItem(Forms.frmTops, Forms.frmTops.tbGuideSheet)

        Assert.Equal("", TakeLoggedErrors())
        Assert.True(Forms.frmGuideSheet.Visible)
        Dim sShown = Forms.frmGuideSheet.rtfEdit.Text
        Assert.Contains("Guide Sheet: T1100-W", sShown)
        ' T1100-W is the fitting top: its steps end with the set-in sleeve, its notion is the back zipper.
        Assert.Contains("Sleeve Markings", sShown)
        Assert.Contains("Set In Sleeve", sShown)
        Assert.Contains("Back Zipper Length", sShown)
        Assert.DoesNotContain("Sew Waistband", sShown)
        ' The front and back drawings that the button saved are on the page.
        Assert.Matches("<img src=""[^""]*Temp_Front\.png""", File.ReadAllText(sGuideSheet))
        Assert.Equal("", MarkupFaults(sGuideSheet))

        ' With a chart of one's own (sample charts are refused) Print lays out the page and asks for the printer.
        Dim sChart = udtMeas.ChartName
        udtMeas.ChartName = "Jane Doe"
        Try
            ClickBarItem(Forms.frmGuideSheet, Forms.frmGuideSheet.btnPrint)
        Finally
            udtMeas.ChartName = sChart
        End Try
        Assert.Equal("", TakeLoggedErrors())
        Assert.StartsWith("Print:", DialogTexts.Last)
        Dim pclLink = Forms.frmGuideSheet.PrintableComponentLink1
        Assert.Same(Forms.frmGuideSheet.rtfEdit, pclLink.Component)
        Assert.Equal(New Printing.Margins(50, 50, 50, 50), pclLink.Margins)
        Assert.Equal({"T1100-W", "Page [Page #] of [Pages #]"}, pclLink.PageHeaderFooter.Footer.Content.ToArray())
        LeaveStyle(Forms.frmGuideSheet, Forms.frmGuideSheet.btnBack, Forms.frmTops, Forms.frmTops.tbHome)
    End Sub

    ''' <summary>
    ''' The next style's guide sheet carries nothing over from the one before: P1100-W is the
    ''' fitting pants, whose pieces and steps come from its own UStyle, not the top's.
    ''' </summary>
    <Fact>
    Public Sub PantsGuideSheetAfterATopsOneHasThePantsSteps()
        OpenStyle("T1100-W", 2)
        ClickBarItem(Forms.frmTops, Forms.frmTops.tbGuideSheet)
        LeaveStyle(Forms.frmGuideSheet, Forms.frmGuideSheet.btnBack, Forms.frmTops, Forms.frmTops.tbHome)
        OpenStyle("P1100-W", 6)
        File.Delete(sGuideSheet)
        ClickBarItem(Forms.frmPants, Forms.frmPants.tbGuideSheet)

        Assert.Equal("", TakeLoggedErrors())
        Dim sShown = Forms.frmGuideSheet.rtfEdit.Text
        Assert.Contains("Guide Sheet: P1100-W", sShown)
        Assert.Contains("Pants Waistband: Cut 1", sShown)
        ' Its front and back darts, drawn for its waistband, are sewn first.
        Assert.True(sShown.IndexOf("Sew Darts") > 0 AndAlso sShown.IndexOf("Sew Darts") < sShown.IndexOf("Fit Garment Seams"))
        Assert.Contains("Fit Garment Seams", sShown)
        Assert.Contains("pin the front and back along the inseams", sShown)
        Assert.Contains("Sew Waistband", sShown)
        Assert.DoesNotContain("Sleeve: Cut 2", sShown)
        Assert.DoesNotContain("Set In Sleeve", sShown)
        LeaveStyle(Forms.frmGuideSheet, Forms.frmGuideSheet.btnBack, Forms.frmPants, Forms.frmPants.tbHome)
    End Sub

    ''' <summary>
    ''' Pull-on pants: an elastic waist with no closure still lists its elastic under Notions, as
    ''' it does beside a zipper.
    ''' </summary>
    <Fact>
    Public Sub PantsGuideSheetListsTheElasticOfAnElasticWaistWithNoClosure()
        OpenStyle("P1100-W", 6)
        Dim iLClosure = udtStyle.LClosure
        Dim iLWaist = udtStyle.LWaist
        udtStyle.LClosure = 0
        udtStyle.LWaist = 3
        Try
            ClickBarItem(Forms.frmPants, Forms.frmPants.tbGuideSheet)
        Finally
            udtStyle.LClosure = iLClosure
            udtStyle.LWaist = iLWaist
        End Try

        Assert.Equal("", TakeLoggedErrors())
        Dim sShown = Forms.frmGuideSheet.rtfEdit.Text
        Assert.Contains("Notions", sShown)
        Assert.Contains("ins wide elastic", sShown)
        Assert.DoesNotContain("Zipper Length", sShown)
        LeaveStyle(Forms.frmGuideSheet, Forms.frmGuideSheet.btnBack, Forms.frmPants, Forms.frmPants.tbHome)
    End Sub

    ''' <summary>
    ''' Pants with no sideseam (P1111-W) and a back zipper: the darts that stand in for the
    ''' sideseams are sewn before the inseam.
    ''' </summary>
    <Fact>
    Public Sub PantsGuideSheetSewsTheSideseamDartsOfPantsWithNoSideseam()
        OpenStyle("P1100-W", 6)
        Dim sStyleName = udtStyle.StyleName, sUStyle = udtStyleText.UStyle, iLClosure = udtStyle.LClosure
        udtStyle.StyleName = "P1111-W"
        udtStyleText.UStyle = ""
        udtStyle.LClosure = 4
        Try
            ClickBarItem(Forms.frmPants, Forms.frmPants.tbGuideSheet)
        Finally
            udtStyle.StyleName = sStyleName
            udtStyleText.UStyle = sUStyle
            udtStyle.LClosure = iLClosure
        End Try

        Assert.Equal("", TakeLoggedErrors())
        Dim sShown = Forms.frmGuideSheet.rtfEdit.Text
        Assert.Contains("Guide Sheet: P1111-W", sShown)
        Assert.Contains("stitch the darts in the sideseams", sShown)
        Assert.True(sShown.IndexOf("stitch the darts in the sideseams") < sShown.IndexOf("along the inseams"))
        LeaveStyle(Forms.frmGuideSheet, Forms.frmGuideSheet.btnBack, Forms.frmPants, Forms.frmPants.tbHome)
    End Sub

    <Fact>
    Public Sub PrintRefusesASampleChart()
        OpenStyle("T1100-W", 2)
        ClickBarItem(Forms.frmTops, Forms.frmTops.tbGuideSheet)
        Assert.Contains("Sample", udtMeas.ChartName)
        ClickBarItem(Forms.frmGuideSheet, Forms.frmGuideSheet.btnPrint)

        Assert.Equal("", TakeLoggedErrors())
        Assert.StartsWith("A sample measurement chart is currently loaded.", DialogTexts.Last)
        Assert.Null(Forms.frmGuideSheet.PrintableComponentLink1.PageHeaderFooter)
        LeaveStyle(Forms.frmGuideSheet, Forms.frmGuideSheet.btnBack, Forms.frmTops, Forms.frmTops.tbHome)
    End Sub

    ''' <summary>Opens a built-in style from the home screen's catalog, as the catalog page's click does.</summary>
    Friend Shared Sub OpenStyle(sStyleName As String, iGarmentType As Integer)
        EnterProgram()
        gsFormFlag = "frmWelcome"
        ShowForm()
        Pump()
        Forms.frmWelcome.btnCatalog.PerformClick()
        Pump()
        Forms.frmCatalog.GetStyleName(sStyleName, iGarmentType)
        Pump(300)
        TakeLoggedErrors()
    End Sub

    ''' <summary>Goes back from the screen opened over the style screen, then home, which closes the style screen.</summary>
    Friend Shared Sub LeaveStyle(frmOver As Form, biBack As DevExpress.XtraBars.BarItem, frmStyle As Form, biHome As DevExpress.XtraBars.BarItem)
        ClickBarItem(frmOver, biBack)
        ClickBarItem(frmStyle, biHome)
    End Sub

    ''' <summary>Clicks the tool strip item that shows a bar item on the form, as the user does.</summary>
    Friend Shared Sub ClickBarItem(frmOn As Form, biItem As DevExpress.XtraBars.BarItem)
        Dim lstStrips As New List(Of ToolStrip)
        Dim stkControls As New Stack(Of Control)({frmOn})
        Do While stkControls.Count > 0
            Dim ctlNext = stkControls.Pop()
            If TypeOf ctlNext Is ToolStrip Then lstStrips.Add(DirectCast(ctlNext, ToolStrip))
            For Each ctlChild As Control In ctlNext.Controls : stkControls.Push(ctlChild) : Next
        Loop
        lstStrips.SelectMany(Function(ts) ts.Items.Cast(Of ToolStripItem)()).First(Function(tsi) tsi.Text = biItem.Caption).PerformClick()
        Pump(300)
    End Sub

    ''' <summary>
    ''' What is wrong with a page's markup, "" when nothing: every element closed, in order (a cell,
    ''' row or list item may be left for the next one or its table or list to close, as HTML allows),
    ''' and the stylesheet it links shipped beside it.
    ''' </summary>
    Friend Shared Function MarkupFaults(sPage As String) As String
        Dim sFaults = ""
        Dim sPageText = File.ReadAllText(sPage)
        Dim lstOpen As New List(Of String)
        For Each mTag As Match In Regex.Matches(sPageText, "<(/?)(\w+)[^>]*?(/?)>")
            Dim sTag = mTag.Groups(2).Value.ToLower()
            If {"br", "img", "meta", "link", "hr"}.Contains(sTag) OrElse mTag.Groups(3).Value = "/" Then Continue For
            Dim bEnd = mTag.Groups(1).Value = "/"
            Dim asClosedBefore As String() = {}
            Select Case If(bEnd, "/", "") & sTag
                Case "tr", "/table" : asClosedBefore = {"td", "tr"}
                Case "td", "/tr" : asClosedBefore = {"td"}
                Case "li", "/ul", "/ol" : asClosedBefore = {"li"}
            End Select
            Do While lstOpen.Count > 0 AndAlso asClosedBefore.Contains(lstOpen.Last)
                lstOpen.RemoveAt(lstOpen.Count - 1)
            Loop
            If Not bEnd Then
                lstOpen.Add(sTag)
            ElseIf lstOpen.Count > 0 AndAlso lstOpen.Last = sTag Then
                lstOpen.RemoveAt(lstOpen.Count - 1)
            ElseIf sTag <> "td" AndAlso sTag <> "tr" Then
                sFaults &= "</" & sTag & "> in <" & If(lstOpen.Count > 0, lstOpen.Last, "") & ">; "
            End If
        Next
        If lstOpen.Count > 0 Then sFaults &= "left open: " & String.Join(" ", lstOpen) & "; "
        Dim mLink = Regex.Match(sPageText, "<link href=""([^""]+\.css)""")
        If Not mLink.Success OrElse Not File.Exists(Path.Combine(Path.GetDirectoryName(sPage), mLink.Groups(1).Value.Replace("\", "/"))) Then
            sFaults &= "no shipped stylesheet: " & mLink.Value
        End If
        Return sFaults
    End Function

End Class
