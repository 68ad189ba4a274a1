' Handles tab switches on the pattern tabs and two zoom toolbar buttons. Choosing the Summary or
' Default Settings tab first runs a routine picked by body type or garment type, then shows the
' matching HTML file if it exists. Zoom All applies to three CAD views, while Zoom Window applies
' to one.
Partial Public Class frmSwimwear
    Inherits DevExpress.XtraEditors.XtraForm

#Region "tabPatterns"

    ''' <summary>
    ''' Tab index 0 (Patterns) does nothing here; only indices 1 and 2 run code.
    ''' </summary>
    Private Sub tabPatterns_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabPatterns.SelectedPageChanged
        Try
            Dim sHTML As String

            If e.Page Is tabPatterns.TabPages(0) Then 'Patterns

            ElseIf e.Page Is tabPatterns.TabPages(1) Then 'Summary
                sHTML = gsSystemPath & "\Contents\HTML\Summary.html"
                ' Any body type other than Children or Men falls through to the women's settings.
                Select Case udtGlobal.BodyType
                    Case ModelType.Children
                        HTMLDesignSettingsChildren()
                    Case ModelType.Men
                        HTMLDesignSettingsMen()
                    Case Else
                        HTMLDesignSettingsWomen()
                End Select
                ' The browser navigates only after the settings routine has run, and nothing
                ' happens if the file is missing.
                If System.IO.File.Exists(sHTML) Then webSummary.Navigate(sHTML)

            ElseIf e.Page Is tabPatterns.TabPages(2) Then 'Default Settings
                sHTML = gsSystemPath & "\Contents\HTML\Defaults.html"
                DefaultSettingsHTML(giGarmentType)
                If System.IO.File.Exists(sHTML) Then webDefaults.Navigate(sHTML)

            End If

        Catch ex As Exception
            ' Any error is reported under this method's name, found by reflection.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Zooms the active view and both front and back drawings together.
    ''' </summary>
    Private Sub tbZoomAll_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbZoomAll.ItemClick
        gActiveCAD.ZoomAllTool()
        gsDrawFrontCAD.ZoomAllTool()
        gsDrawBackCAD.ZoomAllTool()
    End Sub

    Private Sub tbZoomWin_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbZoomWin.ItemClick
        ' Only CAD1 gets the window-zoom tool, unlike Zoom All.
        CAD1.ZoomWindowTool()
    End Sub

End Class
