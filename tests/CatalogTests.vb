Imports System.IO
Imports cyneRia
Imports DevExpress.XtraNavBar

''' <summary>The style catalog opened from the home screen.</summary>
Public Class CatalogTests

    ''' <summary>The style names of the nav bar's links, by the caption of their group.</summary>
    Private Shared Function CatalogLinks() As List(Of String)
        ' Only visible groups count, and each link becomes its group caption, a colon and its
        ' item's Tag, so the assertions check both the grouping and the style names in nav bar
        ' order.
        Return Forms.frmCatalog.navbarGarments.Groups.Cast(Of NavBarGroup)().
            Where(Function(g) g.Visible).
            SelectMany(Function(g) g.ItemLinks.Cast(Of NavBarItemLink)().Select(Function(l) g.Caption & ":" & CStr(l.Item.Tag))).ToList()
    End Function

    Private Shared Sub OpenCatalogFromHome()
        gsFormFlag = "frmWelcome"
        ShowForm()
        Pump()
        Forms.frmWelcome.btnCatalog.PerformClick()
        Pump()
    End Sub

    <Fact>
    Public Sub TheCatalogListsTheStylesOfTheBodyTypeAndWritesItsPage()
        EnterProgram()
        ' Errors left by earlier tests are taken here so the empty check at the end sees only this
        ' test's errors.
        TakeLoggedErrors()
        Dim iDialogs = DialogTexts.Count
        Dim sPage = Path.Combine(gsSystemPath, "Contents", "HTML", "catalog.html")
        ' The page is deleted first so the read below can only find a file written during this
        ' test.
        File.Delete(sPage)

        OpenCatalogFromHome()
        Assert.Equal("frmCatalog", gsFormFlag)
        Assert.Equal({"Blouses/Shirts/Tops:T1100-W", "Pants:P1100-W"}, CatalogLinks())
        ' Checking chkExpand is what the test relies on to write catalog.html, and it is unchecked
        ' again right after the read.
        Forms.frmCatalog.chkExpand.Checked = True
        Dim sHtml = File.ReadAllText(sPage)
        Forms.frmCatalog.chkExpand.Checked = False
        Assert.Contains("Style Catalog", sHtml)
        Assert.Contains("T1100-W", sHtml)
        Assert.Contains("Fitted Pants", sHtml)

        ' The men's catalog comes from the men's styles database.
        Dim lstShown = CType(GetType(DevExpress.XtraBars.BarItem).GetField("lstShown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Forms.frmCatalog.tbHome), List(Of ToolStripItem))
        lstShown(0).PerformClick()
        udtGlobal.BodyType = 1
        SetBodyTypeName()
        GetDataSources()
        Try
            OpenCatalogFromHome()
            Assert.Equal({"Shirts/Tops:T1100-M"}, CatalogLinks())
        Finally
            udtGlobal.BodyType = 0
            SetBodyTypeName()
            GetDataSources()
            For Each frmOpen In Application.OpenForms.Cast(Of Form)().ToList()
                If frmOpen IsNot Forms.frmMain Then frmOpen.Dispose()
            Next
        End Try
        Assert.Equal("", TakeLoggedErrors())
        Assert.Equal(iDialogs, DialogTexts.Count)
    End Sub

End Class
