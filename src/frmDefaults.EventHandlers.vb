' Sets up and runs the defaults form for the current garment type. On load it calls the defaults
' loaders, builds the HTML summary, opens it in the browser control, and shows only the tab pages
' that fit the garment type. Toolbar handlers save, print, restore factory values, open help, or
' close the form and return to the garment form for the same type. Spin-edit and reset handlers
' write chest and crotch offsets straight into the shared udtSetting, and the wild-cut box writes
' udtDefault. Module-level globals such as giGarmentType, gsFormFlag and bIsLoading carry the
' state between these handlers.
Imports System.IO

Partial Public Class frmDefaults
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmDefaultsNEW_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The flag goes back to False only at the end of the Try path. The Finally block
            ' restores the cursors but does not touch this flag.
            bIsLoading = True
            ' The garment type is copied into the defaults record before the loaders below run, so
            ' they see the current type.
            udtDefault.GarmentType = giGarmentType

            'Global Defaults
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' The record is loaded first, then the control arrays and combo boxes that show its
            ' values. The HTML builder runs before Navigate opens the page at the same path.
            Call LoadDefaultsRecord()
            Call LoadDefaultsControlArrays()
            Call LoadDefaultComboBoxes()
            Call DefaultSettingsHTML(giGarmentType)
            webDefaults.Navigate(gsSystemPath & "\Contents\HTML\Defaults.html")

            ' Judging by the captions, page 0 holds bodice/tops settings, page 1 pants and page 2
            ' bra. For example, type 8 renames page 1, hides pages 0 and 2, and also hides both
            ' crotch groups. Type 5 keeps pages 0 and 1. A type not listed here leaves all three
            ' pages as they are.
            Select Case giGarmentType
                Case 2, 3, 4, 7, 10, 11
                    tabAll.TabPages(0).Text = "Defaults"
                    tabAll.TabPages(1).PageVisible = False
                    tabAll.TabPages(2).PageVisible = False

                Case 6
                    tabAll.TabPages(1).Text = "Defaults"
                    tabAll.TabPages(0).PageVisible = False
                    tabAll.TabPages(2).PageVisible = False

                Case 8
                    tabAll.TabPages(1).Text = "Defaults"
                    tabAll.TabPages(0).PageVisible = False
                    tabAll.TabPages(2).PageVisible = False
                    grpCrotch.Visible = False
                    grpCrotchShape.Visible = False

                Case 13
                    tabAll.TabPages(2).Text = "Bra Defaults"
                    tabAll.TabPages(0).PageVisible = False
                    tabAll.TabPages(1).PageVisible = False

                Case 5
                    tabAll.TabPages(0).Text = "Bodice Defaults"
                    tabAll.TabPages(1).Text = "Pants Defaults"
                    tabAll.TabPages(2).PageVisible = False
            End Select

            ' On a display narrower than 1200, the form is maximized and the control box is
            ' removed, so the toolbar's Done button is the way out.
            If udtDisplay.Width < 1200 Then
                Me.WindowState = FormWindowState.Maximized
                Me.ControlBox = False
            End If

            frmMain.Cursor = Cursors.Default
            bIsLoading = False
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            frmMain.Cursor = Cursors.Default
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmDefaults_Leave(sender As Object, e As EventArgs) Handles MyBase.Leave
        ' When focus leaves this form, the form flag goes back to the one recorded before it.
        gsFormFlag = gsPrevFormLoadedFlag
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles tbPrint.ItemClick
        ' Preview only runs when the HTML page exists on disk. Otherwise the click does nothing.
        If File.Exists(gsSystemPath & "\Contents\HTML\Defaults.html") Then
            webDefaults.ShowPrintPreviewDialog()
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles tbSave.ItemClick
        Call SaveDefaultGlobals()
        sMsg = "Default settings have been saved."
        Call CustomBox(sMsg, 1)
    End Sub

    Private Sub btnFactoryReset_Click(sender As Object, e As EventArgs) Handles tbReset.ItemClick
        'Runs Factory Defaults
        sMsg = "This command will restore all default settings to the program's original defaults for " & udtMeas.ChartName & ".  This command cannot be undone.  Reset defaults.  Reset defaults?"
        iResponse = CustomBox(sMsg, 2)
        ' A reply of 2 is taken as confirmation. Any stored record is deleted before the factory
        ' values load, and then the combo boxes and other controls are refreshed to show them.
        If iResponse = 2 Then
            If CheckforDefaultsRecord() = True Then
                Call DeleteDefaultsRecord()
            End If
            Call LoadFactoryDefaultSettings()
            Call LoadDefaultComboBoxes()
            Call ResetFormControls()
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles tbHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles tbDone.ItemClick
        ' The form is disposed first. The flag is then chosen from the garment type. Types 2, 3, 4
        ' and 7, and any type not listed, such as 13, map to frmTops.
        Me.Dispose()
        Select Case giGarmentType
            Case 2, 3, 4, 7
                gsFormFlag = "frmTops"
            Case 5
                gsFormFlag = "frmJumpsuits"
            Case 6
                gsFormFlag = "frmPants"
            Case 8
                gsFormFlag = "frmSkirts"
            Case 10
                gsFormFlag = "frmActivewear"
            Case 11
                gsFormFlag = "frmSwimwear"
            Case Else
                gsFormFlag = "frmTops"
        End Select

        ' ShowForm runs after the flag is set. Each flag value from the Select above has a
        ' matching loader below, so exactly one loader runs.
        Call ShowForm()

        'Reload Form based on file loaded & switch to loaded form
        Select Case gsFormFlag
            Case Is = "frmTops"
                Call LoadBlouseControls()
            Case Is = "frmJumpsuits"
                Call LoadJumpsuitControls()
            Case Is = "frmPants"
                Call LoadPantControls()
            Case Is = "frmSkirts"
                Call LoadSkirtControls()
            Case Is = "frmActivewear"
                Call LoadActivewearControls()
            Case Is = "frmSwimwear"
                Call LoadSwimwearControls()
        End Select
    End Sub

    Private Sub chkWildCut_CheckedChanged(sender As Object, e As EventArgs) Handles chkWildCut.CheckedChanged
        udtDefault.WildCut = chkWildCut.Checked
    End Sub

    Private Sub btnFArmReset_Click(sender As Object, e As EventArgs) Handles btnFArmReset.Click
        ' Both the shared setting fields and the spin edits are zeroed, so the stored values and
        ' the display stay in step.
        udtSetting.FChestLevel = 0
        udtSetting.FChestWidth = 0
        seFArmUpDown.Value = 0
        seFArmLeftRight.Value = 0
    End Sub

    Private Sub btnBArmReset_Click(sender As Object, e As EventArgs) Handles btnBArmReset.Click
        udtSetting.BChestLevel = 0
        udtSetting.BChestWidth = 0
        seBArmUpDown.Value = 0
        seBArmLeftRight.Value = 0
    End Sub

    Private Sub seFArmUpDown_Click(sender As Object, e As EventArgs) Handles seFArmUpDown.Click
        ' Front arm up/down maps to chest level and left/right maps to chest width. The spin value
        ' is converted to Double.
        udtSetting.FChestLevel = CDbl(seFArmUpDown.Value)
    End Sub

    Private Sub seFArmLeftRight_Click(sender As Object, e As EventArgs) Handles seFArmLeftRight.Click
        udtSetting.FChestWidth = CDbl(seFArmLeftRight.Value)
    End Sub

    Private Sub seBArmUpDown_Click(sender As Object, e As EventArgs) Handles seBArmUpDown.Click
        udtSetting.BChestLevel = CDbl(seBArmUpDown.Value)
    End Sub

    Private Sub seBArmLeftRight_Click(sender As Object, e As EventArgs) Handles seBArmLeftRight.Click
        udtSetting.BChestWidth = CDbl(seBArmLeftRight.Value)
    End Sub

    Private Sub btnFPantReset_Click(sender As Object, e As EventArgs) Handles btnFPantReset.Click
        udtSetting.FCrotchHeight = 0
        udtSetting.FCrotchWidth = 0
        seFPantUpDown.Value = 0
        seFPantLeftRight.Value = 0
    End Sub

    Private Sub btnBPantReset_Click(sender As Object, e As EventArgs) Handles btnBPantReset.Click
        udtSetting.BCrotchHeight = 0
        udtSetting.BCrotchWidth = 0
        seBPantUpDown.Value = 0
        seBPantLeftRight.Value = 0
    End Sub

    Private Sub btnFPantUpDown_Click(sender As Object, e As EventArgs) Handles seFPantUpDown.Click
        ' Pant up/down maps to crotch height and left/right to crotch width, with front and back
        ' stored separately.
        udtSetting.FCrotchHeight = CDbl(seFPantUpDown.Value)
    End Sub

    Private Sub btnBPantUpDown_Click(sender As Object, e As EventArgs) Handles seBPantUpDown.Click
        udtSetting.BCrotchHeight = CDbl(seBPantUpDown.Value)
    End Sub

    Private Sub btnFPantLeftRight_Click(sender As Object, e As EventArgs) Handles seFPantLeftRight.Click
        udtSetting.FCrotchWidth = CDbl(seFPantLeftRight.Value)
    End Sub

    Private Sub btnBPantLeftRight_Click(sender As Object, e As EventArgs) Handles seBPantLeftRight.Click
        udtSetting.BCrotchWidth = CDbl(seBPantLeftRight.Value)
    End Sub
End Class
