Imports System.IO
Imports System.Reflection
Imports cyneRia

''' <summary>
''' The screens a style or the home screen opens: the full screen, the yardage calculator, reprint,
''' the program's dialog and the small dialogs.
''' </summary>
Public Class ScreensTests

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
        For Each frmChild In Forms.frmMain.MdiChildren
            frmChild.Dispose()
        Next
        gsPrevFormLoadedFlag = ""
        gsFormFlag = "frmWelcome"
        ShowForm()
        Forms.frmWelcome.btnCatalog.PerformClick()
        Pump()
        Forms.frmCatalog.GetStyleName("T1100-W", 2)
        Pump()
        Assert.Equal("frmTops", gsFormFlag)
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

        ' The menu runs the garment toolbar commands, and Back returns to the style.
        ClickItem(frmFull.tbDecimal)
        Assert.Contains(DialogTexts, Function(s) s.StartsWith(Forms.frmDecimal.Text))
        ClickItem(frmFull.mnuBack)
        Assert.Equal("frmTops", gsFormFlag)
        Assert.True(Forms.frmTops.Visible, "tops")
        Assert.Equal("", TakeLoggedErrors())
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

End Class
