Imports System.IO

''' <summary>
''' Shows the guide sheet of the current style, which GenerateGuideSheetHTML (modGuideSheets)
''' writes, in rtfEdit, and prints it through PrintableComponentLink1 the way frmPrint prints its
''' guide sheet tab.
''' </summary>
Public Class frmGuideSheet

    Private sHTMLGuideSheet As String = gsSystemPath + "\Contents\HTML\GuideSheet.html"

    Private Sub frmGuideSheet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            LoadGuideSheetControlArrays()
            GenerateGuideSheetHTML(True)
            If File.Exists(sHTMLGuideSheet) Then
                rtfEdit.LoadDocument(sHTMLGuideSheet, DevExpress.XtraRichEdit.DocumentFormat.Html)
            End If
        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        Finally
            frmMain.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        'MAKE SURE THIS ISN'T A SAMPLE CHART
        If InstrCount(udtMeas.ChartName, "Sample") > 0 Then
            CustomBox("A sample measurement chart is currently loaded.  Please load another measurement chart.", 1)
            Exit Sub
        End If

        Try
            If File.Exists(sHTMLGuideSheet) Then
                ' Another screen's loader may have taken the shared editor and print link meanwhile.
                LoadGuideSheetControlArrays()
                RTFLoadDocument(sHTMLGuideSheet)
                SetRTFPageStyle()
                RTFAddPaginationFooter(udtStyle.StyleName, True)
                PrintRTFDocument(True)
            End If
        Catch excep As Exception
            Dim exError As Exception = excep
            Dim sRoutine As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sRoutine, exError)
        End Try
    End Sub

    Private Sub btnBack_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBack.ItemClick
        ' Back to the style screen that was hidden when this one opened.
        Me.Dispose()
        gsFormFlag = gsPrevFormLoadedFlag
        ShowForm()
    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnDone_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDone.ItemClick
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

End Class
