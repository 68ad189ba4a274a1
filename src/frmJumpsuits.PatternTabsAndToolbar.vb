' Enables, disables, shows or hides the jumpsuit form's style option controls to match the current
' style selections, and handles the pattern tab pages and toolbar buttons. EnableStyleTreeOptions
' reads udtStyle and udtStyleText, and for some style names it also writes neckline, collar,
' armhole and sleeve values back into udtStyle, so it changes the style as well as the controls.
' Changing tabs regenerates the summary or defaults HTML file on disk and then loads it into a
' browser control. Most toolbar handlers save gsFormFlag into gsPrevFormLoadedFlag, unload or hide
' this form, set gsFormFlag to the target form and then call ShowForm.
Imports DevExpress.XtraTab, DevExpress.XtraBars
Imports CADEngine.NET

Partial Public Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Blocks run top to bottom and later ones overwrite earlier settings. For example,
    ''' cmbSideWaistPoint is disabled when WaistFit is 3, but the torso dart block below re-enables
    ''' it when any dart exists, and a style-name case at the end can change it again.
    ''' </summary>
    Private Sub EnableStyleTreeOptions()
        Select Case udtStyle.HemlineSweep
            Case 2
                cmbFlare.Enabled = True
                ' A flared hemline with no flare amount gets a default of 3, so the enabled flare
                ' combo does not start at 0; a nonzero flare is left as it is.
                If udtSetting.HemFlare = 0 Then udtSetting.HemFlare = 3
            Case Else
                cmbFlare.Enabled = False
        End Select

        Select Case udtStyle.UClosure
            ' Closure codes 1 and 8 are the only ones that enable the button combo.
            Case 1, 8
                cmbButton.Enabled = True

            Case Else
                cmbButton.Enabled = False
        End Select

        ' The test compares display text, so it depends on the exact "No Pocket" string in
        ' udtStyleText.
        Select Case udtStyleText.UPocket
            Case "No Pocket"
                cmbUPocketHeight.Enabled = False
                cmbUPocketWidth.Enabled = False
            Case Else
                cmbUPocketHeight.Enabled = True
                cmbUPocketWidth.Enabled = True
        End Select

        Select Case udtStyleText.UPocket
            Case "No Pocket"
                cmbPktBag.Enabled = False
                cmbPktOpen.Enabled = False
                cmbPktDepth.Enabled = False
            Case Else
                cmbPktBag.Enabled = True
                cmbPktOpen.Enabled = True
                cmbPktDepth.Enabled = True
        End Select

        ' WaistFit 3 turns off waist ease, side waist point and hip depth; the side waist point
        ' result can be overridden by the dart block below.
        If udtStyle.WaistFit = 3 Then
            cmbWaistEase.Enabled = False
            cmbSideWaistPoint.Enabled = False
            cmbHipDepth.Enabled = False
        Else
            cmbWaistEase.Enabled = True
            cmbSideWaistPoint.Enabled = True
            cmbHipDepth.Enabled = True
        End If

        ' Collar style 0 hides the whole collar group; otherwise the band width combo is enabled
        ' only for collar styles 1 to 3.
        If udtStyle.CollarStyle = 0 Then
            grpCollarStyle.Visible = False
        Else
            grpCollarStyle.Visible = True
            Select Case udtStyle.CollarStyle
                Case 1, 2, 3
                    cmbCollarBandWidth.Enabled = True
                Case Else
                    cmbCollarBandWidth.Enabled = False
            End Select
        End If

        ''SLEEVE LENGTH OPTION
        If sRootNode = "SleeveStyle" Then
            ' Runs only while the options tree is rooted at SleeveStyle. The SleeveLenOption flag
            ' is set first so that SetStyleOptionsTree rebuilds the tree with the sleeve length
            ' option shown or hidden.
            If udtStyle.SleeveStyle = 0 Then
                udtShowOptions.SleeveLenOption = False
                grpSlvSettings.Visible = False
            Else
                udtShowOptions.SleeveLenOption = True
                grpSlvSettings.Visible = True
            End If
            Call SetStyleOptionsTree()
        End If

        '**************************************************************************
        'Disable Waist Dart position combo if no Front and Back Torso Darts are selected
        '**************************************************************************
        If udtStyle.NumFTorsoDarts = 0 And udtStyle.NumBTorsoDarts = 0 Then
            ' Reached only when there are no front and no back torso darts. Otherwise the side
            ' waist point is enabled even if WaistFit is 3, e.g. WaistFit 3 with two front darts
            ' ends enabled.
            grpDartLengths.Visible = False
            cmbSideWaistPoint.Enabled = False
        Else
            grpDartLengths.Visible = True
            cmbSideWaistPoint.Enabled = True
        End If

        '**BACK TORSO DART OPTIONS ***
        If udtStyle.NumBTorsoDarts = 0 Then
            cmbBLDartLength.Enabled = False
            cmbBUDartLength.Enabled = False
            cmbBTorsoDartPos.Enabled = False
        Else
            cmbBLDartLength.Enabled = True
            cmbBUDartLength.Enabled = True
            cmbBTorsoDartPos.Enabled = True
        End If
        '*** FRONT DART LENGTHS ***
        If udtStyle.NumFTorsoDarts = 0 Then
            cmbFLDartLength.Enabled = False
            cmbFUDartLength.Enabled = False
        Else
            cmbFLDartLength.Enabled = True
            cmbFUDartLength.Enabled = True
        End If

        ' Repeats the hemline test and also sets flare depth; the HemFlare default from the first
        ' test stays in place.
        Select Case udtStyle.HemlineSweep
            Case 2
                cmbFlare.Enabled = True
                cmbFlareDepth.Enabled = True
            Case Else
                cmbFlare.Enabled = False
                cmbFlareDepth.Enabled = False
        End Select


        ' Style-specific overrides run last, so they win over the general rules above; styles with
        ' no statements keep the general result.
        Select Case udtStyle.StyleName
            Case "T1100-W"
                '"Surplice Top with Empire Seaming + Surplice Detail",

            Case "T1101-W"
                '"Surplice Drape Top with Seaming + Surplice Detail"
                Select Case udtStyle.FNeckline
                    ' For T1101-W the front neckline decides the back neckline and collar. Front
                    ' necklines 2 and 3 force a jewel back with no collar, 33 a crew back with
                    ' ribbing, 4 a boat back with no collar, and any other code a jewel back with
                    ' binding.
                    Case 2, 3
                        udtStyle.BNeckline = 1
                        udtStyle.CollarStyle = 0 'Unable to do a jewel neckline with a collar
                        udtStyleText.BNeckline = "Jewel"
                    Case 33
                        ' Set the Back Neckline and Collar styles to a Crew with Ribbing
                        udtStyle.BNeckline = 17
                        udtStyleText.BNeckline = "Crew"
                        udtStyle.CollarStyle = 29
                        udtStyleText.CollarStyle = "Ribbing"
                    Case 4
                        udtStyle.BNeckline = 4
                        udtStyleText.BNeckline = "Boat"
                        udtStyle.CollarStyle = 0 'Unable to do a boat neckline with a collar
                    Case Else
                        udtStyle.BNeckline = 1
                        udtStyle.CollarStyle = 38 'Binding
                        udtStyleText.CollarStyle = "Binding"
                        udtStyleText.BNeckline = "Jewel"
                End Select
                cmbSideWaistPoint.Enabled = True

                ' A sleeveless T1101-W (sleeve style 0) gets armhole type 4; any sleeve gets
                ' armhole type 2.
                Select Case udtStyle.SleeveStyle
                    Case 0
                        udtStyle.ArmholeType = 4
                    Case Else
                        udtStyle.ArmholeType = 2
                End Select

            Case "T1102-W"
                ''"Cowel Drape Top with Seams + Front600 Lrg Dart"
                cmbSideWaistPoint.Enabled = False
                ' Bust depth and bust point are available only when the style has front torso
                ' darts.
                If udtStyle.NumFTorsoDarts = 0 Then
                    cmbBustDepth.Enabled = False
                    cmbBustPt.Enabled = False
                Else
                    cmbBustDepth.Enabled = True
                    cmbBustPt.Enabled = True
                End If
            Case "T1103-W"
                ''"Shell-like Top with Seams Details + Front 406 Dart
            Case "T1104-W"
                ''"Shell-like Top with Seams Details + Notch Lapel and Front 406 Dart"
            Case "T1105-W"
                ''"Shell-like Top with Shaped Yokes + Front 800 Lrg Dart"
            Case "T1106-W"
                ''"Shell-like Top with Shaped Yokes Pleat Front + Front 406 Dart"
            Case "T1107-W"
                ''"Shell-like Top with Front Pleat Tuck + Front 406 Dart
                If Not udtStyle.WaistFit = 3 Then cmbSideWaistPoint.Enabled = True
            Case "T1108-W"
                ''"Shell-like Top with Gathered Front + Front 406 Dart
            Case "T1109-W"
                ''Shell-like Top with Gathered Gusset + Front 406 Dart
            Case "T1110-W"
                ''Shell-like Top with Full Yokes + Front 406 Dart
            Case "D1100-W"
                ''One-piece Jumpsuit with Front and Back Waist Seams
            Case "D1101-W"
                ''One-piece Jumpsuit with Front and Back Empire Seams
            Case "D1102-W"
                ''One-piece Jumpsuit with Side Seams
                cmbChestEase.Enabled = False
                ' D1102-W disables ease and hip depth and turns the flare combo on whatever the
                ' hemline sweep is.
                cmbWaistEase.Enabled = False
                cmbFlare.Enabled = True
                cmbHipDepth.Enabled = False
            Case "D1103-W"
                ''One-piece Jumpsuit with Side Seams + Gathered(Pleated) Front
                Select Case udtStyle.ULength
                    ' Length 3 shows the bodice group and enables waist raising; any other length
                    ' hides the group but leaves cmbRaiseWaist as it was.
                    Case 3 'Bodice On
                        grpBodices.Visible = True
                        cmbRaiseWaist.Enabled = True
                    Case Else
                        grpBodices.Visible = False
                End Select
            Case "D1104-W"
                '''One-piece Jumpsuit with Set-in Leg Seams
                Select Case udtStyle.SleeveStyle
                    ' D1104-W rewrites the sleeve style itself: 0 becomes 1 with armhole 4, and
                    ' any other value becomes 2 with armhole 1. A later call therefore sees 1 and
                    ' changes it to 2 with armhole 1.
                    Case 0
                        udtStyle.ArmholeType = 4
                        udtStyle.SleeveStyle = 1
                    Case Else
                        udtStyle.ArmholeType = 1
                        udtStyle.SleeveStyle = 2
                End Select
            Case "D1105-W"
                ''One-piece Jumpsuit with Static Front
            Case "D1106-W"
                ''Caftan Jumpsuit
                Select Case udtStyle.SleeveStyle
                    ' D1106-W maps sleeve style 0 to 1 with armhole 4 and keeps other sleeve
                    ' styles with armhole 1; sleeve length and hem are always disabled for it.
                    Case 0
                        udtStyle.ArmholeType = 4
                        udtStyle.SleeveStyle = 1
                    Case Else
                        udtStyle.ArmholeType = 1
                End Select
                cmbSleeveLength.Enabled = False
                cmbSleeveHem.Enabled = False
            Case "D1107-W"
                ''Overall Frock with Zipper
            Case "D1108-W"
                ''Jodhpurs with Zipper
            Case "D1109-W"
                ''Junk Suit with Zipper
        End Select

    End Sub

    ''' <summary>
    ''' Page 0 changes nothing. Page 1 regenerates Summary.html with the writer for the body type (2
    ''' children, 1 men, any other women), and page 2 regenerates Defaults.html for giGarmentType.
    ''' Any exception is passed to GeneralError with this method's name.
    ''' </summary>
    Private Sub tabPatterns_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabPatterns.SelectedPageChanged
        'Code to display Styles in HTML Browser format
        Try
            If e.Page Is tabPatterns.TabPages(0) Then
                'No change to the preview options
            ElseIf e.Page Is tabPatterns.TabPages(1) Then
                Dim sHTMLPagePath As String = gsSystemPath & "\Contents\HTML\Summary.html"
                'Call the file designer for HTML Page
                Select Case udtGlobal.BodyType
                    Case 2
                        Call HTMLDesignSettingsChildren()
                    Case 1
                        Call HTMLDesignSettingsMen()
                    Case Else
                        Call HTMLDesignSettingsWomen()
                End Select
                ' The browser navigates only if the generated file exists, so a missing file
                ' leaves the previous page showing.
                If System.IO.File.Exists(sHTMLPagePath) = True Then webSummary.Navigate(sHTMLPagePath)
            ElseIf e.Page Is tabPatterns.TabPages(2) Then
                Dim sHTMLPagePath As String = gsSystemPath & "\Contents\HTML\Defaults.html"
                Call DefaultSettingsHTML(giGarmentType)
                If System.IO.File.Exists(sHTMLPagePath) = True Then webFitDefaults.Navigate(sHTMLPagePath)
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Charts, Defaults and Home unload this form before showing the target, while Full Screen,
    ''' Save, Print and Guide Sheet only hide it.
    ''' </summary>
    Private Sub btnChart_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCharts.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        Call UnloadForm()
        gsFormFlag = "frmMeasure"
        Call ShowForm()
    End Sub
    Private Sub tbDecimal_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbDecimal.ItemClick
        ' Opens the decimal dialog modally; this form stays loaded.
        frmDecimal.ShowDialog()
    End Sub
    Private Sub btnDefaults_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDefaults.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        Call UnloadForm()
        gsFormFlag = "frmDefaults"
        Call ShowForm()
    End Sub
    Private Sub btnEaseChart_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEase.ItemClick
        frmEase.ShowDialog()
    End Sub
    Private Sub btnFullScreen_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFullScreen.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag

        Call HideForm()
        gsFormFlag = "frmFullScreen"
        Call ShowForm()
        ' Once the full-screen form is shown, gActiveCAD points to its drawing control, so Zoom
        ' All acts on that view.
        gActiveCAD = frmFullScreen.CADAll
    End Sub

    ''' <summary>
    ''' The front and back drawings are saved as PNG files for the guide sheet, and a file that
    ''' FileInUse reports as in use is not overwritten.
    ''' </summary>
    Private Sub btnGuideSheet_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbGuideSheet.ItemClick
        Dim giyMin As Long = 0
        Dim giyMax As Long = 0

        'This will save the drawing to disk as Temp_Front.png and Temp_Back.png
        Application.DoEvents()
        sImageName = gsSystemPath & "\Contents\Images\Temp_Front.png"
        If FileInUse(sImageName) = False Then
            Call CAD2.SaveBitmap(sImageName, giyMin, giyMax)
        End If

        sImageName = gsSystemPath & "\Contents\Images\Temp_Back.png"
        If FileInUse(sImageName) = False Then
            Call CAD3.SaveBitmap(sImageName, giyMin, giyMax)
        End If

        gsPrevFormLoadedFlag = gsFormFlag
        Call HideForm()
        gsFormFlag = "frmGuideSheet"
        ' The guide sheet is opened directly as an MDI child of frmMain rather than through
        ' ShowForm, after gsFormFlag is set.
        frmGuideSheet.MdiParent = frmMain
        frmGuideSheet.Show()
    End Sub
    Private Sub btnHelp_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbHelp.ItemClick
        ' Help is shown modelessly and brought forward so it stays visible beside this form.
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbHome.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        Call UnloadForm()
        gsFormFlag = "frmWelcome"
        Call ShowForm()
    End Sub

    Private Sub btnSave_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSave.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        Call HideForm()
        gsFormFlag = "frmSave"
        Call ShowForm()
    End Sub
    Private Sub btnPrint_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPrint.ItemClick
        gsPrevFormLoadedFlag = gsFormFlag
        Call HideForm()
        gsFormFlag = "frmPrint"
        Call ShowForm()
    End Sub

    ''' <summary>Show Overlay turns the sloper overlay on or off and redraws the pattern.</summary>
    Private Sub tbSloper_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbSloper.ItemClick
        ' Toggles the sloper overlay flag; UpdateStyle then redraws the pattern with the new
        ' setting.
        udtGlobal.ShowSloper = Not udtGlobal.ShowSloper
        Call UpdateStyle()
    End Sub

    Private Sub tbZoomAll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbZoomAll.ItemClick
        ' Zoom All applies to the active drawing as well as the front and back drawings.
        gActiveCAD.ZoomAllTool()
        gsDrawFrontCAD.ZoomAllTool()
        gsDrawBackCAD.ZoomAllTool()
    End Sub
    Private Sub tbZoomWin_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbZoomWin.ItemClick
        ' Window zoom starts only on CAD1, unlike Zoom All.
        CAD1.ZoomWindowTool()
    End Sub

End Class
