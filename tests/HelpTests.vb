Imports System.IO
Imports cyneRia

''' <summary>
''' A screen's help: tbHelp opens frmHelp, whose trees modHelpTrees fills; picking a node writes its
''' help page (GenerateHelpHTML) or article, shows it in rtfHelp and prints it.
''' </summary>
Public Class HelpTests

    <Fact>
    Public Sub HelpButtonOpensTheTreesAndAPickedNodeShowsItsPage()
        GuideSheetTests.OpenStyle("T1100-W", 2)
        GuideSheetTests.ClickBarItem(Forms.frmTops, Forms.frmTops.tbHelp)
        Dim frmShown = Forms.frmHelp

        Assert.Equal("", TakeLoggedErrors())
        Assert.True(frmShown.Visible)
        For Each tvTree In {frmShown.tvContents, frmShown.tvIndex, frmShown.tvSettings, frmShown.tvArticles, frmShown.tvVideos, frmShown.tvGlossary, frmShown.tvFit}
            Assert.NotEqual(0, tvTree.Nodes.Count)
        Next
        Assert.Contains("Please select a help item", frmShown.rtfHelp.Text)

        ' An index topic of the print screen's help module.
        Dim nodPrint = frmShown.tvIndex.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "R").Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Registration Marks")
        Assert.Equal("PRN", nodPrint.Tag)
        frmShown.tvIndex.SelectedNode = nodPrint
        Assert.Contains("Registration marks are placed on all four corners", frmShown.rtfHelp.Text)
        Assert.Contains("Registration marks are placed on all four corners", File.ReadAllText(gsHelpHTML))
        Assert.Equal("", GuideSheetTests.MarkupFaults(gsHelpHTML))
        GuideSheetTests.ClickBarItem(frmShown, frmShown.btnPrint)
        Assert.StartsWith("Print", DialogTexts.Last)
        Assert.Equal({"Registration Marks", "Page [Page #] of [Pages #]"}, frmShown.PrintableComponentLink1.PageHeaderFooter.Footer.Content.ToArray())

        ' A Get Fit article.
        frmShown.tvFit.SelectedNode = frmShown.tvFit.Nodes.Cast(Of TreeNode)().SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)()).First(Function(n) n.Text = "Picture Your Fit")
        Assert.Contains("Your best fitting buddy can be your digital camera", frmShown.rtfHelp.Text)
        Assert.Equal("", GuideSheetTests.MarkupFaults(gsArticleHTML))
        Assert.Equal("", TakeLoggedErrors())
        GuideSheetTests.LeaveStyle(frmShown, frmShown.btnDone, Forms.frmTops, Forms.frmTops.tbHome)
    End Sub

    ''' <summary>The Yardage Calculator's Open Layout page shows its note as written, with no stray bracket.</summary>
    <Fact>
    Public Sub OpenLayoutTopicShowsItsNote()
        GuideSheetTests.OpenStyle("T1100-W", 2)
        GuideSheetTests.ClickBarItem(Forms.frmTops, Forms.frmTops.tbHelp)
        Dim frmShown = Forms.frmHelp
        frmShown.tvContents.SelectedNode = frmShown.tvContents.Nodes.Cast(Of TreeNode)().SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)()).First(Function(n) n.Text = "Open Layout")

        Assert.Contains("You can open and edit or reprint existing layouts.", frmShown.rtfHelp.Text)
        Assert.DoesNotContain("layouts.>", frmShown.rtfHelp.Text)
        Assert.Equal("", TakeLoggedErrors())
        GuideSheetTests.LeaveStyle(frmShown, frmShown.btnDone, Forms.frmTops, Forms.frmTops.tbHome)
    End Sub

End Class
