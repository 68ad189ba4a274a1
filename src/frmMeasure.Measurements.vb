Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.IO
Imports System.Reflection

Partial Public Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmMeasure_Leave(sender As Object, e As EventArgs) Handles Me.Leave

        gbHideForm = False

    End Sub

    Private Sub frmMeasure_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim bFound As Boolean
        Dim sItem As String
        Dim i As Integer
        Dim sProcName As String

        Try
            ' Stays set until the Finally block, so the body-type, focus and leave handlers ignore
            ' the control changes made while the form is filled in, even if loading fails.
            bIsLoading = True

            gsFormFlag = "frmMeasure"

            'Make sure any loaded settings are applied to this new form
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            'Load control array
            Call LoadMeasurementChartControlArrays()

            'enable and disable measurement text box
            Call EnableTextControls()

            'Load measurement chart list
            Call LoadMeasurementChartListBox()

            'Set the change flag so we can tell if a measurement has been changed.
            udtMeas.ChartActive = True

            'set the default body side
            udtMeas.BodySide = 0

            gbChartLoadedFlag = False
            ' A chart name carried in from the settings is reopened only if the same name is in
            ' the chart list.
            If udtMeas.ChartName <> "" Then

                'User is upgrading from zalvaNia for Windows 4.0 with no opened measurement chart, so open the
                'saved measurement chart
                For i = 0 To lstCharts.Items.Count - 1
                    ' The loop does not stop at a match, so if a name appears twice the last one
                    ' is selected.
                    sItem = lstCharts.Items(i).ToString
                    If sItem = udtMeas.ChartName Then
                        bFound = True
                        lstCharts.SelectedIndex = i
                    End If
                Next i

                If bFound Then
                    Call OpenMeasurementChart()
                    txtName.Text = udtMeas.ChartName
                    btnDone.Enabled = True
                    bChartSaved = True

                    ' The summary is regenerated only if opening the chart set the loaded flag;
                    ' otherwise an existing summary file is shown as it is.
                    If gbChartLoadedFlag Then Call PrintMeasurementsHTML()
                    If File.Exists(gsMeasChartHTML) Then webSummary.Navigate(gsMeasChartHTML)
                End If

            End If


            'Set starting measurement point
            Select Case giGarmentType

                ' Types 6 and 8 disable the upper-body boxes, so help starts at index 5 (waist)
                ' instead of the first box.
                Case 6, 8

                    giMeasIndex = 5
                    txtWaist.Focus()

                Case Else

                    ' This also overrides the index that EnableTextControls set for the body type.
                    giMeasIndex = 0

            End Select

            'Show the help text
            Call GenerateMeasuresHelpHTML()
            ' If no help file was written, the pane is blanked so it does not keep an old page.
            If File.Exists(gsMeasHelpHTML) Then
                webMeasures.Navigate(gsMeasHelpHTML)
            Else
                webMeasures.Navigate("about:blank")
            End If

            'Set unit status text
            Select Case udtGlobal.iUnits
                Case 1
                    lblUnits.Caption = "Units: CM"
                Case Else
                    lblUnits.Caption = "Units: IN"
            End Select

            ' These unit and database buttons are shown only outside release mode.
            If gbReleaseMode = False Then
                btnInCM.Visible = True
                btnCmIn.Visible = True
                btnMyUnits.Visible = True
                btnDB.Visible = True
            End If

            'Set the comma value
            For i = 0 To 8
                txtMeasure(i).ReplacePeriod = gbCommaSep
            Next

        Catch ex As Exception
            sProcName = MethodBase.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)

        Finally

            bIsLoading = False

            ' The main form's cursor is reset here as well as this form's.
            My.Forms.frmMain.Cursor = Cursors.Default
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub EnableTextControls()

        ' Garment type 8 disables the same boxes as type 6 plus the crotch length box.
        Select Case giGarmentType

            Case 6

                giMeasIndex = 5
                txtChest.Enabled = False
                txtCb.Enabled = False
                txtBWidth.Enabled = False
                txtNeck.Enabled = False
                txtBicep.Enabled = False
                lblBraSize.Visible = False
                cmbBraSize.Enabled = False

            Case 8

                giMeasIndex = 5
                txtChest.Enabled = False
                txtCb.Enabled = False
                txtBWidth.Enabled = False
                txtNeck.Enabled = False
                txtBicep.Enabled = False
                txtCrotchLength.Enabled = False
                lblBraSize.Visible = False
                cmbBraSize.Enabled = False

            Case Else

                txtChest.Enabled = True
                txtCb.Enabled = True
                txtBWidth.Enabled = True
                txtNeck.Enabled = True
                txtBicep.Enabled = True
                txtCrotchLength.Enabled = True

                'check the body type of the chart to override the default chart body type
                Select Case udtGlobal.BodyType

                    ' Only body type 0 uses the bra size list.
                    Case 0

                        lblBraSize.Visible = True
                        cmbBraSize.Enabled = True
                        giMeasIndex = 0
                        Call LoadBraSizeCombo()

                    Case Else

                        lblBraSize.Visible = False
                        cmbBraSize.Visible = False

                End Select

        End Select

        'check the body type of the chart to override the default chart body type
        BodyTypeBtns(udtGlobal.BodyType).Checked = True

    End Sub

    Private Sub optBodyType(sender As Object, e As EventArgs) Handles optBodyType2.Click, optBodyType1.Click, optBodyType0.Click

        Dim iIndex As Integer

        If bIsLoading = False Then

            ' Each option's Tag holds its body type number, 0 to 2.
            iIndex = CInt(CType(sender, CheckEdit).Tag)
            udtGlobal.BodyType = iIndex

            Select Case udtGlobal.BodyType

                Case 0

                    'load bra size combobox
                    Call LoadBraSizeCombo()
                    lblBraSize.Visible = True
                    cmbBraSize.Visible = True

                    'set the alternate array value so that when the set up screen is shown
                    'the correct radio boxes will be checked

                    BodyTypeBtns(0).Checked = True


                Case 1

                    lblBraSize.Visible = False
                    cmbBraSize.Visible = False
                    BodyTypeBtns(1).Checked = True

                Case 2

                    lblBraSize.Visible = False
                    cmbBraSize.Visible = False
                    BodyTypeBtns(2).Checked = True

            End Select

        End If

        'force a menu refresh
        giGarmentType = 0

        'reset style name
        udtStyle.StyleName = ""

        'Set up the text box controls
        Call EnableTextControls()

        'Reload chart list box
        Call LoadMeasurementChartListBox()

        'Clear the chart
        Call ClearChart()

        'Set focus to first control
        txtChest.Focus()

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ItemClick

        Dim lRec As Integer
        Dim sFile As String

        ' The record count is read before any of the checks below.
        lRec = GetMeasurementRecordCount()

        If txtName.Text = "" Then

            sMsg = "Please enter your name."
            CustomBox(sMsg, 1)
            Exit Sub

        End If

        udtMeas.ChartName = txtName.Text
        ' Spaces become underscores because the name is used in the PDF file name; for example "My
        ' Chart" is saved as Charts\My_Chart_Chart.pdf.
        udtMeas.ChartName = ReplaceSpace(udtMeas.ChartName, "_")

        udtMeas.DateEntered = Today.ToShortDateString

        ' Any name containing "Sample", even after the underscore replacement, is refused before
        ' anything is written.
        If InstrCount(udtMeas.ChartName, "Sample") > 0 Then

            'Cannot change the Sample charts
            sMsg = "The sample charts cannot be changed."
            CustomBox(sMsg, 1)
            Exit Sub

        End If

        If CheckForValidData() Then

            Call GetMeasures()

            ' An existing chart with this name is updated; otherwise a new record is saved and the
            ' stored chart count is updated.
            If CheckForMeasurementRecord() Then

                Call UpdateMeasurementChart()

            Else

                'new measurement chart
                udtMeas.DateEntered = CStr(Today)

                Call SaveMeasurementChart()

                'Update the settings table where we keep track of the number of measurements
                Call UpdateSettings()

            End If

        Else

            sMsg = "A measurement must be entered in every text box."
            CustomBox(sMsg, 1)
            Exit Sub

        End If

        'save unit of measure
        udtMeas.Units = udtGlobal.iUnits

        gbChartLoadedFlag = True

        ' The view is cleared first so the regenerated summary file is loaded afresh instead of
        ' the old page staying on screen.
        webSummary.Navigate("about:blank")
        If gsMeasChartHTML <> "" Then Call PrintMeasurementsHTML()

        If File.Exists(gsMeasChartHTML) Then webSummary.Navigate(gsMeasChartHTML)

        ' The PDF is built from whatever file gsMeasChartHTML names at this point.
        Call RTFLoadDocument(gsMeasChartHTML)
        Call SetRTFPageStyle()

        Call RTFAddPaginationFooter(udtMeas.ChartName, True)
        sFile = gsSystemPath + "\Charts\" + udtMeas.ChartName + "_Chart.pdf"
        rtfEdit.ExportToPdf(sFile)

    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick

        ' Leaving needs both a loaded chart and a saved chart; either flag missing keeps the user
        ' on this form.
        If Not gbChartLoadedFlag Or Not bChartSaved Then

            sMsg = "Please create and save a new chart or load an existing chart."
            CustomBox(sMsg, 1)
            txtName.Focus()

        Else

            gsFormFlag = "frmWelcome"
            Call ShowForm()
            ' The next form is shown before this one is disposed.
            Me.Dispose()

        End If

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        My.Forms.frmHelp.Show()
        My.Forms.frmHelp.BringToFront()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.ItemClick

        Dim sProcName As String

        Try

            If Not gbRetailMode Then

                sMsg = "This program is running in evaluation mode.  Printing has been disabled."
                Call CustomBox(sMsg, 1)
                Exit Sub

            End If

            ' With no name, a blank chart is printed with an empty footer; otherwise the current
            ' chart is printed under its name.
            If txtName.Text = "" Then

                gsMeasChartHTML = gsSystemPath + "\Contents\HTML\Blank_Chart.html"
                Call PrintBlankMeasurementChartHTML()

                If File.Exists(gsMeasChartHTML) Then

                    Call RTFLoadDocument(gsMeasChartHTML)
                    Call SetRTFPageStyle()

                    Call RTFAddPaginationFooter("", True)
                    Call PrintRTFDocument(True)

                End If

            Else

                gsMeasChartHTML = gsSystemPath + "\Contents\HTML\Chart.html"
                Call PrintMeasurementsHTML()

                If File.Exists(gsMeasChartHTML) Then

                    Call RTFLoadDocument(gsMeasChartHTML)
                    Call SetRTFPageStyle()

                    Call RTFAddPaginationFooter(udtMeas.ChartName, True)
                    Call PrintRTFDocument(True)

                End If

            End If

        Catch ex As Exception
            sProcName = MethodBase.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)

        End Try

    End Sub

    Private Sub TextBoxesGotFocus(sender As Object, e As EventArgs) Handles _
        txtHeight.Enter, txtHip.Enter, txtWaist.Enter, txtNeck.Enter, txtBWidth.Enter, _
        txtChest.Enter, txtBicep.Enter, txtCb.Enter, txtCrotchLength.Enter
        'Show measurement help for the selected text box

        If bIsLoading = False And gbOpenChart = False Then

            ' Each box's Tag is its measurement index, used for both help and txtMeasure lookups.
            giMeasIndex = CInt(CType(sender, FocusedTextBox.FocusedTextBox).Tag)
            Call GenerateMeasuresHelpHTML()
            If File.Exists(gsMeasHelpHTML) Then
                webMeasures.Navigate(gsMeasHelpHTML)
            Else
                webMeasures.Navigate("about:blank")
            End If

        End If

    End Sub

    Private Sub TextBoxesLeave(sender As Object, e As EventArgs) Handles _
        txtHeight.Leave, txtHip.Leave, txtWaist.Leave, txtNeck.Leave, txtBWidth.Leave, _
        txtChest.Leave, txtBicep.Leave, txtCb.Leave

        Dim iIndex As Integer
        Dim bBlank As Boolean

        If bIsLoading = False Then

            'Below, hide the save and print buttons if the text box is cleared
            'We can't have a blank chart.
            iIndex = CInt(CType(sender, FocusedTextBox.FocusedTextBox).Tag)

            ' Both sides of And are evaluated, so the Text check runs even when the array entry is
            ' Nothing.
            If (txtMeasure(iIndex) IsNot Nothing) And txtMeasure(iIndex).Text = "" Then

                bBlank = True

            End If

            ' Input is checked only for a non-blank box and only in release mode; body type 0 and
            ' any other value use the women's check.
            Select Case udtGlobal.BodyType

                Case 1

                    'A number of text boxes behave differenlty for men than for women
                    If bBlank = False And gbReleaseMode = True Then

                        'check for proper input
                        Call CheckMenMeasurementInput()

                    End If

                Case 2

                    If bBlank = False And gbReleaseMode = True Then

                        'check for proper input
                        Call CheckChildrenMeasurementInput()

                    End If

                Case Else

                    'A number of text boxes behave differenlty for women than for men
                    If bBlank = False And gbReleaseMode = True Then

                        'check for proper input
                        Call CheckWomenMeasurementInput()

                    End If

            End Select

        End If

    End Sub

End Class
