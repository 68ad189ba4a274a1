' Event handlers of the measurement form for the chart list, the per-chart photos, units, the
' database choice and the summary, PDF and email output. They share form-level state: udtMeas
' holds the open chart's name, units and photo file names, while gbChartLoadedFlag and bChartSaved
' gate the New, Send and summary actions. Opening a chart sets udtMeas.ChartName before
' OpenMeasurementChart runs, and that name then shapes the photo and PDF file names. The summary
' is always regenerated by PrintMeasurementsHTML before webSummary shows gsMeasChartHTML or the
' PDF is built from it.
Imports DevExpress.XtraPrinting

Partial Public Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

    'Measurement Tab
    Private Sub cmbBraSize_Click(sender As Object, e As EventArgs) Handles cmbBraSize.SelectedIndexChanged, cmbBraSize.Click
        ' Skipped while the form is loading or a chart is being opened, so that filling the combo
        ' box by code does not regenerate the help page.
        If bIsLoading = False And gbOpenChart = False Then
            giMeasIndex = 9
            Call GenerateMeasuresHelpHTML()
            ' Falls back to a blank page when no help file was written, so the browser never keeps
            ' showing an older topic.
            If IO.File.Exists(gsMeasHelpHTML) Then webMeasures.Navigate(gsMeasHelpHTML) Else webMeasures.Navigate("about:blank")
        End If
    End Sub
    ''' <summary>
    ''' Keeps only letters, digits, underscores and spaces, because the chart name later becomes
    ''' part of the photo and PDF file names. For example "Jo's Chart!" becomes "Jos Chart".
    ''' </summary>
    Private Sub txtName_Leave(sender As Object, e As EventArgs) Handles txtName.Leave
        Dim sNameText As String = txtName.Text
        Dim sb As System.Text.StringBuilder = New System.Text.StringBuilder()

        For Each c As Char In sNameText
            If Char.IsLetterOrDigit(c) = True Or c = "_" OrElse c = " "c Then sb.Append(c)
        Next
        txtName.Text = sb.ToString
    End Sub
    ''' <summary>
    ''' Toggles between inches (iUnits 0, dUnits 1) and centimetres (iUnits 1, dUnits 2.5).
    ''' udtMeas.Units is then copied from the global so that the open chart records the unit now in
    ''' use.
    ''' </summary>
    Private Sub btnUnits_Click(sender As Object, e As EventArgs) Handles lblUnits.ItemClick
        If udtGlobal.iUnits = 0 Then
            udtGlobal.iUnits = 1
            udtGlobal.dUnits = 2.5
            lblUnits.Caption = "Units: CM"
        Else
            udtGlobal.iUnits = 0
            lblUnits.Caption = "Units: IN"
            udtGlobal.dUnits = 1
        End If

        udtMeas.Units = udtGlobal.iUnits
    End Sub

    'Chart Tab Commands
    Private Sub btnNew_ItemClick(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnNew.ItemClick
        Try
            ' An unloaded chart does nothing. A loaded, unsaved chart is cleared only when
            ' CustomBox returns 1, and a saved chart is cleared without asking.
            If gbChartLoadedFlag = True And bChartSaved = False Then
                sMsg = "The current measurement chart has not been saved.  Save the measurement chart?"
                iResponse = CustomBox(sMsg, 2)
                If iResponse = 1 Then Call ClearChart() : webSummary.Navigate("about:blank")
            ElseIf gbChartLoadedFlag = True And bChartSaved = True Then
                Call ClearChart() : webSummary.Navigate("about:blank")
            End If

        Catch ex As Exception
            Dim Mname As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(Mname, ex)
        End Try
    End Sub
    Private Sub btnDelete_ItemClick(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnDelete.ItemClick
        ' When gbRetailMode is False, the handler refuses deletion before any selection check.
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  Deleting measurement charts has been disabled."
            CustomBox(sMsg, 1)
            Exit Sub
        End If
        Try
            Dim sChartName As String
            ' Exactly one selected item is required, since only that item's text identifies the
            ' record to delete.
            If lstCharts.SelectedItems.Count <> 1 Then sMsg = "Please select a chart to delete." : CustomBox(sMsg, 1) : Exit Sub
            sChartName = lstCharts.SelectedItem.ToString
            ' Any name in which InstrCount finds "Sample" is refused, which protects the sample
            ' chart.
            If InstrCount(sChartName, "Sample") > 0 Then sMsg = "The sample measurement chart cannot be deleted." : CustomBox(sMsg, 1) : Exit Sub
            sMsg = "Delete selected chart(s)?"
            iResponse = CustomBox(sMsg, 2)
            ' Only a CustomBox result of 2 confirms. Any other answer leaves the record in place.
            If iResponse <> 2 Then Exit Sub
            ' The record is deleted first, and the form and summary are then cleared so they do
            ' not keep showing the removed chart.
            Call DeleteMeasurementRecord()
            Call ClearChart() : webSummary.Navigate("about:blank")
        Catch ex As Exception
            Dim Mname As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(Mname, ex)
        End Try
    End Sub
    Private Sub btnOpen_ItemClick(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnOpen.ItemClick
        Try
            If lstCharts.SelectedItems.Count <> 1 Then sMsg = "Please select a measurement chart from the list box." : CustomBox(sMsg, 1) : Exit Sub
            ' ChartName must be set before OpenMeasurementChart runs. Marking the chart as saved
            ' afterwards keeps New from prompting about a chart that was only opened.
            udtMeas.ChartName = lstCharts.SelectedItems(0).ToString
            Call OpenMeasurementChart()
            bChartSaved = True
        Catch ex As Exception
            Dim Mname As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(Mname, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Does the same work as btnOpen_ItemClick but without the error handler, so exceptions here
    ''' are not routed to GeneralError.
    ''' </summary>
    Private Sub lstCharts_DoubleClick(sender As Object, e As EventArgs) Handles lstCharts.DoubleClick
        If lstCharts.SelectedItems.Count <> 1 Then sMsg = "Please select a measurement chart from the list box." : CustomBox(sMsg, 1) : Exit Sub
        udtMeas.ChartName = lstCharts.SelectedItems(0).ToString
        Call OpenMeasurementChart()
        bChartSaved = True
    End Sub
    Private Sub btnOpenPhoto_Click(sender As Object, e As EventArgs) Handles btnOpen2.Click, btnOpen1.Click, btnOpen0.Click
        Dim sPhoto As String
        Dim sPhotoFolder As String = gsSystemPath & "\Charts\Photos\"
        Try
            Dim sPath As String
            Dim sFileName As String
            ' The button's Tag supplies the photo slot. Only Tags 1, 2 and 3 update a udtMeas
            ' photo field.
            Dim iPhotoNumb As Integer = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)
            CD1.DefaultExt = ".png"
            CD1.Filter = "PNG (*.png)|*.png|Bitmap (*.bmp)|*.bmp|JPG (*.jpg)|*.jpg|JPEG (*.JPEG)|*.JPEG"
            CD1.AddExtension = True
            CD1.FileName = ""
            If CD1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                sPhoto = CD1.FileName
                sPath = GetFileExtension(sPhoto)
                ' Builds the stored name from the chart name, slot and source extension. For chart
                ' "Anna", slot 2 and a source extension of ".jpg", the result is
                ' "Anna_Photo2.jpg".
                sFileName = udtMeas.ChartName & "_Photo" & iPhotoNumb & sPath
                If sPhoto = "" Then Exit Sub
                Select Case iPhotoNumb
                    Case 1 : udtMeas.Photo1 = sFileName
                    Case 2 : udtMeas.Photo2 = sFileName
                    Case 3 : udtMeas.Photo3 = sFileName
                End Select
                ' Receives both the picked source path and the target name inside Charts\Photos.
                Call OpenMeasPhoto(iPhotoNumb, sPhotoFolder, sFileName, sPhoto)
            Else
                Exit Sub
            End If
        Catch ex As Exception
            Dim Mname As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(Mname, ex)
        End Try
    End Sub
    Private Sub btnClearPhoto_Click(sender As Object, e As EventArgs) Handles btnClear2.Click, btnClear1.Click, btnClear0.Click
        Dim sPhotoFolder As String = gsSystemPath & "\Charts\Photos\"
        Try
            sMsg = "This command cannot be undone. Clear photo?"
            iResponse = CustomBox(sMsg, 2)
            ' Nothing is removed unless the user confirms with a result of 2.
            If iResponse <> 2 Then Exit Sub

            ' The Tag picks the slot. Each case blanks the picture box, deletes that slot's file
            ' from Charts\Photos if present, and empties the stored name.
            Select Case CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)
                Case 1
                    picPhoto1.Image = Nothing
                    If IO.File.Exists(sPhotoFolder & udtMeas.Photo1) Then IO.File.Delete(sPhotoFolder & udtMeas.Photo1)
                    udtMeas.Photo1 = ""
                Case 2
                    picPhoto2.Image = Nothing
                    If IO.File.Exists(sPhotoFolder & udtMeas.Photo2) Then IO.File.Delete(sPhotoFolder & udtMeas.Photo2)
                    udtMeas.Photo2 = ""
                Case 3
                    picPhoto3.Image = Nothing
                    If IO.File.Exists(sPhotoFolder & udtMeas.Photo3) Then IO.File.Delete(sPhotoFolder & udtMeas.Photo3)
                    udtMeas.Photo3 = ""
            End Select
        Catch ex As Exception
            Dim Mname As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(Mname, ex)
        End Try
    End Sub
    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.ItemClick
        Dim sFile As String
        ' A chart must be open, because ChartName supplies the PDF name and the summary content.
        If gbChartLoadedFlag = False Then sMsg = "Please open a measurement chart." : CustomBox(sMsg, 1) : Exit Sub
        ' For chart "Anna" the PDF path is gsSystemPath\Charts\Anna_Chart.pdf.
        sFile = gsSystemPath & "\Charts\" & udtMeas.ChartName & "_Chart.pdf"
        If gbChartLoadedFlag = True Then Call PrintMeasurementsHTML()
        If IO.File.Exists(gsMeasChartHTML) Then webSummary.Navigate(gsMeasChartHTML)

        If IO.File.Exists(gsMeasChartHTML) Then
            ' The HTML summary is loaded into the rich text document, styled and given a footer
            ' naming the chart, in that order, before export. Otherwise the PDF would lack the
            ' page setup and footer.
            Call RTFLoadDocument(gsMeasChartHTML)
            Call SetRTFPageStyle()
            Call RTFAddPaginationFooter(udtMeas.ChartName, True)
            ctrlPrintLink.ExportToPdf(sFile)
        End If
        ' gsSendFlag records which form started the send before frmEmail opens modally. The dialog
        ' opens even when no PDF was written.
        gsSendFlag = "frmMeasure"
        frmEmail.ShowDialog()
    End Sub


    Private Sub btnDB_Click(sender As Object, e As EventArgs) Handles btnDB.Click
        CD1.DefaultExt = ".sdf"
        CD1.Filter = "Databases (*.sdf)|*.sdf"
        CD1.AddExtension = True
        CD1.FileName = ""
        If CD1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Points the charts connection string at the chosen database file. Settings and the
            ' chart list are then reloaded from it, so the list matches the new source.
            gsChartsData = "Data Source=" & CD1.FileName & ";Password =<DATABASE_PASSWORD>;"
            Call LoadSettings()
            Call LoadMeasurementChartListBox()
        End If
    End Sub
    Private Sub btnInCm_Click(sender As Object, e As EventArgs) Handles btnInCM.Click
        ' Every one of the nine fields must be numeric before any is changed. This prevents a
        ' conversion from leaving the fields in mixed units.
        If Not (IsNumeric(txtChest.Text) AndAlso IsNumeric(txtCb.Text) AndAlso IsNumeric(txtBWidth.Text) AndAlso IsNumeric(txtNeck.Text) AndAlso IsNumeric(txtWaist.Text) AndAlso IsNumeric(txtHip.Text) AndAlso IsNumeric(txtCrotchLength.Text) AndAlso IsNumeric(txtBicep.Text) AndAlso IsNumeric(txtHeight.Text)) Then sMsg = "Please enter a number in every measurement field." : CustomBox(sMsg, 1) : Exit Sub
        ' Inches to centimetres uses the factor 2.5. For example, 36 in gives 90 before RoundQtr
        ' is applied.
        txtChest.Text = RoundQtr(CDbl(txtChest.Text) * 2.5).ToString
        txtCb.Text = RoundQtr(CDbl(txtCb.Text) * 2.5).ToString
        txtBWidth.Text = RoundQtr(CDbl(txtBWidth.Text) * 2.5).ToString
        txtNeck.Text = RoundQtr(CDbl(txtNeck.Text) * 2.5).ToString
        txtWaist.Text = RoundQtr(CDbl(txtWaist.Text) * 2.5).ToString
        txtHip.Text = RoundQtr(CDbl(txtHip.Text) * 2.5).ToString
        txtCrotchLength.Text = RoundQtr(CDbl(txtCrotchLength.Text) * 2.5).ToString
        txtBicep.Text = RoundQtr(CDbl(txtBicep.Text) * 2.5).ToString
        txtHeight.Text = RoundQtr(CDbl(txtHeight.Text) * 2.5).ToString

    End Sub
    Private Sub btnCmIN_Click(sender As Object, e As EventArgs) Handles btnCmIn.Click
        If Not (IsNumeric(txtChest.Text) AndAlso IsNumeric(txtCb.Text) AndAlso IsNumeric(txtBWidth.Text) AndAlso IsNumeric(txtNeck.Text) AndAlso IsNumeric(txtWaist.Text) AndAlso IsNumeric(txtHip.Text) AndAlso IsNumeric(txtCrotchLength.Text) AndAlso IsNumeric(txtBicep.Text) AndAlso IsNumeric(txtHeight.Text)) Then sMsg = "Please enter a number in every measurement field." : CustomBox(sMsg, 1) : Exit Sub
        ' Centimetres to inches divides by 2.5. For example, 91 cm gives 36.4 before RoundQtr is
        ' applied.
        txtChest.Text = RoundQtr((CDbl(txtChest.Text) / 2.5)).ToString
        txtCb.Text = RoundQtr((CDbl(txtCb.Text) / 2.5)).ToString
        txtBWidth.Text = RoundQtr((CDbl(txtBWidth.Text) / 2.5)).ToString
        txtNeck.Text = RoundQtr((CDbl(txtNeck.Text) / 2.5)).ToString
        txtWaist.Text = RoundQtr((CDbl(txtWaist.Text) / 2.5)).ToString
        txtHip.Text = RoundQtr((CDbl(txtHip.Text) / 2.5)).ToString
        txtCrotchLength.Text = RoundQtr((CDbl(txtCrotchLength.Text) / 2.5)).ToString
        txtBicep.Text = RoundQtr((CDbl(txtBicep.Text) / 2.5)).ToString
        txtHeight.Text = RoundQtr((CDbl(txtHeight.Text) / 2.5)).ToString

    End Sub

    Private Sub tabMeas_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabMeas.SelectedPageChanged
        Try
            ' The first and third pages enable every chart command. The second page disables New,
            ' Open, Print and Delete and leaves Save and Done as they were.
            If e.Page Is tabMeas.TabPages(0) Then
                btnNew.Enabled = True
                btnOpen.Enabled = True
                btnSave.Enabled = True
                btnPrint.Enabled = True
                btnDelete.Enabled = True
                btnDone.Enabled = True
            ElseIf e.Page Is tabMeas.TabPages(1) Then
                btnNew.Enabled = False
                btnOpen.Enabled = False
                btnPrint.Enabled = False
                btnDelete.Enabled = False
            ElseIf e.Page Is tabMeas.TabPages(2) Then
                btnNew.Enabled = True
                btnOpen.Enabled = True
                btnSave.Enabled = True
                btnPrint.Enabled = True
                btnDelete.Enabled = True
                btnDone.Enabled = True
                ' Switching to the summary page rebuilds the HTML from the loaded chart, so edits
                ' made on the other pages appear there.
                If gbChartLoadedFlag = True Then Call PrintMeasurementsHTML()
                If IO.File.Exists(gsMeasChartHTML) Then webSummary.Navigate(gsMeasChartHTML)
            End If

        Catch ex As Exception
            Dim Mname As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(Mname, ex)
        End Try


    End Sub

End Class
