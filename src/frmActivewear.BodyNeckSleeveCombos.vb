' Turns edits in the form's combo boxes, spin editors and cap buttons into numeric pattern
' settings, then redraws the pattern. Most handlers follow one path. They return at once while
' bIsLoading is true, divide the displayed text by udtGlobal.dUnits to get the stored value, write
' it into udtSetting (and in one case udtStyle), and then call UpdateStyle. Each setting must be
' written before UpdateStyle is called. Values UpdateStyle produces, such as gdCapDiff, are read
' only after it returns. Shared state ties the handlers together: gdBicepArmDrop and
' gdCapIncrement are cleared when armhole or chest ease changes. gbCapEase is raised only around
' the cap buttons' redraw, and gbArmholeFlag and gbNeckFlag record whether a manual armhole or
' neckline adjustment is in effect.
#Region " Imports "
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
#End Region

Partial Public Class frmActivewear
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Form Events "

    ''' <summary>
    ''' Calls DelayZoomAllTool with the same argument on all five CAD views whenever the form
    ''' changes size, so each drawing is refitted to its new area.
    ''' </summary>
    Private Sub frmEActivewear_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        CAD1.DelayZoomAllTool(50)
        CADSleeve.DelayZoomAllTool(50)
        CADCollar.DelayZoomAllTool(50)
        CAD2.DelayZoomAllTool(50)
        CAD3.DelayZoomAllTool(50)
    End Sub

    Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent
        ' Selections in CAD1 gather lengths only while gbSaveClickedFlag is set, so ordinary
        ' clicks in the view do nothing here.
        If gbSaveClickedFlag = True Then
            GetSelectedLengths()
        End If
    End Sub

#End Region

#Region " Armhole - Body "

    Private Sub cmbArmhole_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbArmhole.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        ' The division converts the combo text to a number implicitly, so non-numeric text raises
        ' an error here. For example, text "6" with dUnits 2 stores 3.
        udtSetting.ArmDropSetting = cmbArmhole.Text / udtGlobal.dUnits
        ' Armdrop is given the same value as ArmDropSetting, so both fields agree after every
        ' armhole change.
        udtSetting.Armdrop = udtSetting.ArmDropSetting
        ' The two cap accumulators are cleared here, on chest ease changes, on cap reset, and when
        ' cap ease snaps to zero, so a new armhole shape never inherits earlier cap increments.
        gdBicepArmDrop = 0 : gdCapIncrement = 0

        UpdateStyle()

    End Sub

    Private Sub cmbRaiseWaist_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRaiseWaist.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        ' RaiseWaist follows the same text-divided-by-dUnits conversion as the other combo
        ' handlers.
        udtSetting.RaiseWaist = cmbRaiseWaist.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Ease - Body "

    Private Sub cmbChestEase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChestEase.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.ChestEase = cmbChestEase.Text / udtGlobal.dUnits
        ' Chest ease changes the body width around the armhole, so the cap accumulators are
        ' cleared the same way as for an arm drop change.
        gdBicepArmDrop = 0 : gdCapIncrement = 0
        UpdateStyle()

    End Sub

    Private Sub cmbWaistEase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWaistEase.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.WaistEase = cmbWaistEase.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

    Private Sub cmbHipEase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHipEase.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.HipEase = cmbHipEase.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Pant Flare - Body "

    ''' <summary>
    ''' No setting is written before this redraw, unlike most combo handlers.
    ''' </summary>
    Private Sub cmbPantFlare_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPantFlare.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        UpdateStyle()

    End Sub

#End Region

#Region " Pant Godet Height - Body "

    Private Sub cmbGodetHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGodetHeight.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        ' Godet height and width are stored independently, and each change triggers its own full
        ' redraw.
        udtSetting.GodetHeight = cmbGodetHeight.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Pant Godet Width - Body "

    Private Sub cmbGodetWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGodetWidth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.GodetWidth = cmbGodetWidth.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Hip Depth - Body "

    Private Sub cmbHipDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHipDepth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.HipDepth = cmbHipDepth.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Inseam Length - Body"

    Private Sub cmbInseamLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbInseamLength.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        ' The finished pant length depends on the current hemline style, so the same inseam text
        ' can store different lengths.
        Select Case udtStyle.PantsHemline
            Case 4, 6

                ' For hemline styles 4 and 6 the ruffle width is first taken back into display
                ' units and subtracted, and the result is rounded to a whole unit before dividing.
                ' For example, text "75", RuffleWidth 1.5 and dUnits 2 give 75 - 3 = 72, then 36.
                udtSetting.PantsFinLength = CInt(CInt(cmbInseamLength.Text) - udtSetting.RuffleWidth * udtGlobal.dUnits) / udtGlobal.dUnits

            Case Else
                ' CInt rounds the text to a whole display unit, using banker's rounding on halves,
                ' so "30.5" becomes 30 before division.
                udtSetting.PantsFinLength = CInt(cmbInseamLength.Text) / udtGlobal.dUnits
        End Select
        UpdateStyle()

    End Sub

#End Region

#Region " Collar Width - Top "

    Private Sub cmbCollar_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCollar.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.CollarWidth = cmbCollar.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Pocket Height - Left "

    Private Sub cmbLPocketHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLPocketHeight.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.LPocketHeight = cmbLPocketHeight.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Pocket Width - Left "

    Private Sub cmbLPocketWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLPocketWidth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.LPocketWidth = cmbLPocketWidth.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Neck Depth (Front) - Neck/Collar "

    Private Sub cmbFNeckDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFNeckDepth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.FNeckDepth = cmbFNeckDepth.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Neck Depth (Back) - Neck/Collar "

    Private Sub cmbBNeckDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBNeckDepth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.BNeckDepth = cmbBNeckDepth.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Neck Point (Front) - Neck/Collar "

    Private Sub cmbNeckPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNeckPoint.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        ' NeckPoint keeps the signed value, while the front and back points below are given
        ' opposite signs.
        udtSetting.NeckPoint = cmbNeckPoint.Text / udtGlobal.dUnits
        ' The sign of the text decides the direction. Zero clears both points, positive text makes
        ' the front point negative and the back point positive, and negative text does the
        ' reverse. For example, "1" with dUnits 1 gives FNeckPoint -1 and BNeckPoint 1.
        If CDbl(cmbNeckPoint.Text) = 0 Then
            udtSetting.FNeckPoint = 0
            udtSetting.BNeckPoint = 0
        ElseIf CDbl(cmbNeckPoint.Text) > 0 Then
            udtSetting.FNeckPoint = -Math.Abs(CDbl(cmbNeckPoint.Text) / udtGlobal.dUnits)
            udtSetting.BNeckPoint = Math.Abs(CDbl(cmbNeckPoint.Text) / udtGlobal.dUnits)
        ElseIf CDbl(cmbNeckPoint.Text) < 0 Then
            udtSetting.FNeckPoint = Math.Abs(CDbl(cmbNeckPoint.Text) / udtGlobal.dUnits)
            udtSetting.BNeckPoint = -Math.Abs(CDbl(cmbNeckPoint.Text) / udtGlobal.dUnits)
        End If
        UpdateStyle()

    End Sub

#End Region

#Region " Neck Width - Neck/Collar "

    Private Sub cmbNeckWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNeckWidth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub

        udtSetting.NeckWidth = cmbNeckWidth.Text / udtGlobal.dUnits

        ' A neck wider than half the shoulder length less 0.25 turns back darts off. For example,
        ' ShLth 10 sets a limit of 4.75, so a width of 5 clears BDarts. Narrowing the neck again
        ' does not turn them back on.
        If udtSetting.NeckWidth > (udtMeas.ShLth / 2 - 0.25) Then
            If udtStyle.BDarts <> 0 Then
                'Set bdarts to 0
                udtStyle.BDarts = 0
            End If
        End If

        UpdateStyle()


    End Sub

#End Region

#Region " Pleat Seam Width - Sleeve "

    Private Sub cmbSleevePleatWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleevePleatWidth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        UpdateStyle()

    End Sub

#End Region

#Region " Point Depth - Neck/Collar "

    Private Sub cmbPointDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPointDepth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        ' RuffleWidth is refreshed from cmbRuffleWidth here as well, so the redraw uses the ruffle
        ' combo's current value even though a different combo changed.
        udtSetting.RuffleWidth = cmbRuffleWidth.Text / udtGlobal.dUnits
        udtSetting.PointDepth = cmbPointDepth.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Ruffle Gathers - Neck/Collar "

    Private Sub cmbRuffleGathers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRuffleGathers.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        ' As in the point depth handler, the ruffle width is read again before the gathers value
        ' is stored.
        udtSetting.RuffleWidth = cmbRuffleWidth.Text / udtGlobal.dUnits
        udtSetting.RuffleGathers = cmbRuffleGathers.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Seam Allowance - Setting "

    Private Sub cmbSeams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSeams.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        ' With iUnits 0 the text is stored as it stands. With iUnits 1 only the listed strings map
        ' to fixed values, so any other text, or any other iUnits value, leaves SeamAll unchanged.
        Select Case udtGlobal.iUnits
            Case 0
                udtSetting.SeamAll = cmbSeams.Text
            Case 1
                Select Case cmbSeams.Text
                    Case "0" : udtSetting.SeamAll = 0
                    ' Each metric choice maps to a fixed fractional value rather than being
                    ' divided by dUnits. For example, "1.3" stores 0.5 and "3" stores 1.
                    Case "0.3" : udtSetting.SeamAll = 0.125
                    Case "0.6" : udtSetting.SeamAll = 0.25
                    Case "1" : udtSetting.SeamAll = 0.375
                    Case "1.3" : udtSetting.SeamAll = 0.5
                    Case "1.6" : udtSetting.SeamAll = 0.625
                    Case "2" : udtSetting.SeamAll = 0.75
                    Case "2.5" : udtSetting.SeamAll = 0.875
                    Case "3" : udtSetting.SeamAll = 1
                End Select
        End Select
        ' A positive seam allowance enables the sleeve hem combo. It also gives HemWidth a default
        ' of 2 when the hem width is zero and the garment is not fitted. A zero allowance disables
        ' the combo but leaves HemWidth as it was.
        If udtSetting.SeamAll > 0 Then
            cmbSleeveHem.Enabled = True
            If udtSetting.HemWidth = 0 And udtStyle.FitGarment = False Then
                udtSetting.HemWidth = 2
            End If
        Else
            cmbSleeveHem.Enabled = False
        End If
        UpdateStyle()

    End Sub

#End Region

#Region " Side Point (Arm) - Side/Hip "

    Private Sub cmbSideArmPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSideArmPoint.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.SideArmPoint = cmbSideArmPoint.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Side Point (Waist) - Side/Hip "

    Private Sub cmbSideWaistPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSideWaistPoint.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.SideWaistPoint = cmbSideWaistPoint.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Side Point (Hip) - Side/Hip "

    Private Sub cmbSideHipPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSideHipPoint.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.SideHipPoint = cmbSideHipPoint.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Sleeve Cap Height - Sleeve "

    Private Sub cmbSleeveCap_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveCap.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.SleeveCapHeight = cmbSleeveCap.Text / udtGlobal.dUnits
        UpdateStyle()
        ' gdCapDiff is produced by UpdateStyle, so the label must be updated after the redraw.
        ' Here it is rounded to one decimal.
        lblCapEase.Text = Math.Round(gdCapDiff, 1).ToString

    End Sub

#End Region

#Region " Sleeve Cuff Length - Sleeve "

    Private Sub cmbSleeveCuffLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveCuffLength.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.SleeveCuffLength = cmbSleeveCuffLength.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Sleeve Cuff Width - Sleeve "

    Private Sub cmbSleeveCuffWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveCuffWidth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.SleeveCuffWidth = cmbSleeveCuffWidth.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Sleeve Elbow Circ - Sleeve "

    Private Sub cmbSleeveElbow_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveElbowCir.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.SleeveElbowCir = cmbSleeveElbowCir.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Sleeve Elbow Depth - Sleeve "

    Private Sub cmbSleeveElbowDepth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveElbowDepth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.SleeveElbowDepth = cmbSleeveElbowDepth.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Sleeve Flare - Sleeve "

    Private Sub cmbSleeveFlare_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveFlare.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        ' Flare, gathers and hem width each redraw without storing a setting in this handler.
        UpdateStyle()

    End Sub

#End Region

#Region " Sleeve Gathers - Sleeve "

    Private Sub cmbSleeveGathers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveGathers.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        UpdateStyle()

    End Sub

#End Region

#Region " Sleeve Hem Width - Sleeve "

    Private Sub cmbSleeveHemWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveHemWidth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        UpdateStyle()

    End Sub

#End Region

#Region " Sleeve Length - Sleeve "

    Private Sub cmbSleeveLength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveLength.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.SleeveLength = cmbSleeveLength.Text / udtGlobal.dUnits
        ' A sleeve shorter than half of gdShWrist switches the hem mode to 2, and anything else
        ' uses 1. For example, gdShWrist 24 sets the threshold at 12, so a length of 10 selects 2.
        ' The mode is chosen before UpdateStyle so the redraw uses it.
        If udtSetting.SleeveLength < gdShWrist / 2 Then
            ChangeSleeveHem(2)
        Else
            ChangeSleeveHem(1)
        End If
        UpdateStyle()

    End Sub

#End Region

#Region " Sleev Hem Circ - Sleeve "

    Private Sub cmbSleeveHem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSleeveHem.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.SleeveHemCir = cmbSleeveHem.Text / udtGlobal.dUnits
        UpdateStyle()
        ' As with the cap height, the cap difference shown is the one UpdateStyle just computed,
        ' rounded to one decimal.
        lblCapEase.Text = Math.Round(gdCapDiff, 1).ToString

    End Sub

#End Region

#Region " Pocket Height - Upper "

    Private Sub cmbUPocketHeight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUPocketHeight.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.UPocketHeight = cmbUPocketHeight.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Pocket Width - Upper "

    Private Sub cmbUPocketWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUPocketWidth.SelectedIndexChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.UPocketWidth = cmbUPocketWidth.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region " Cap Adjust Buttons "

    ''' <summary>
    ''' Each click lowers cap ease by 0.1. This handler has no bIsLoading check.
    ''' </summary>
    Private Sub cmdCapDown_Click(sender As Object, e As EventArgs) Handles cmdCapDown.Click

        udtSetting.SleeveCapEase = udtSetting.SleeveCapEase - 0.1

        ' A value that lands within 0.1 of zero is snapped to exactly 0 and the cap accumulators
        ' are cleared, so stepping back across zero restarts from an unadjusted cap.
        If udtSetting.SleeveCapEase < 0.1 And udtSetting.SleeveCapEase > -0.1 Then
            udtSetting.SleeveCapEase = 0
            gdBicepArmDrop = 0 : gdCapIncrement = 0
        End If
        ' At -0.5 the down button is disabled. Any value below 0.5 re-enables the up button, so a
        ' step down always frees the upper limit.
        If udtSetting.SleeveCapEase = -0.5 Then cmdCapDown.Enabled = False
        If udtSetting.SleeveCapEase < 0.5 Then cmdCapUp.Enabled = True
        ' gbCapEase is raised only for the duration of this one UpdateStyle call and lowered right
        ' after, so other redraws run with it false.
        gbCapEase = True
        UpdateStyle()
        gbCapEase = False
        ' A zero difference blanks the label. Otherwise the raw, unrounded gdCapDiff is shown,
        ' unlike the one-decimal label in the combo handlers.
        If gdCapDiff = 0 Then
            lblCapEase.Text = ""
        Else
            lblCapEase.Text = gdCapDiff.ToString
        End If

    End Sub

    Private Sub cmdCapReset_Click(sender As Object, e As EventArgs) Handles cmdCapReset.Click
        'Reset back to original sleeve cap with no easing
        udtSetting.SleeveCapEase = 0
        ' The reset clears the cap ease and both accumulators and re-enables both step buttons, so
        ' the full range from -0.5 to 0.5 is available again.
        gdBicepArmDrop = 0 : gdCapIncrement = 0
        cmdCapDown.Enabled = True : cmdCapUp.Enabled = True
        gbCapEase = True
        UpdateStyle()
        gbCapEase = False
        If gdCapDiff = 0 Then
            lblCapEase.Text = ""
        Else
            lblCapEase.Text = gdCapDiff.ToString
        End If

    End Sub

    Private Sub cmdCapUp_Click(sender As Object, e As EventArgs) Handles cmdCapUp.Click

        ' This mirrors the down button: it steps by +0.1, snaps near-zero values to 0, disables
        ' itself at 0.5 and re-enables the down button above -0.5.
        udtSetting.SleeveCapEase = udtSetting.SleeveCapEase + 0.1

        If udtSetting.SleeveCapEase < 0.1 And udtSetting.SleeveCapEase > -0.1 Then
            udtSetting.SleeveCapEase = 0
            gdBicepArmDrop = 0 : gdCapIncrement = 0
        End If
        If udtSetting.SleeveCapEase = 0.5 Then cmdCapUp.Enabled = False
        If udtSetting.SleeveCapEase > -0.5 Then cmdCapDown.Enabled = True
        gbCapEase = True
        UpdateStyle()
        gbCapEase = False
        If gdCapDiff = 0 Then
            lblCapEase.Text = ""
        Else
            lblCapEase.Text = gdCapDiff.ToString
        End If

    End Sub

#End Region

#Region " Adjust Front Armhole "

    Private Sub btnFArmReset_Click(sender As Object, e As EventArgs) Handles btnFArmReset.Click
        If bIsLoading = True Then Exit Sub
        udtSetting.FChestLevel = 0 : udtSetting.FChestWidth = 0
        ' Setting a non-zero spin back to 0 fires its EditValueChanged handler, which sets
        ' gbArmholeFlag and redraws. The flag is cleared only after both spins are set, so the
        ' final UpdateStyle runs with it false.
        seFArmUpDown.Value = 0
        seFArmLeftRight.Value = 0
        gbArmholeFlag = False
        UpdateStyle()

    End Sub

    Private Sub btnBArmReset_Click(sender As Object, e As EventArgs) Handles btnBArmReset.Click
        If bIsLoading = True Then Exit Sub
        udtSetting.BChestLevel = 0 : udtSetting.BChestWidth = 0
        ' The back armhole reset follows the same order as the front one: settings are zeroed
        ' first, spin events may redraw, then the flag is cleared and the pattern is redrawn.
        seBArmUpDown.Value = 0
        seBArmLeftRight.Value = 0
        gbArmholeFlag = False
        UpdateStyle()

    End Sub

    Private Sub seFArmUpDown_Click(sender As Object, e As EventArgs) Handles seFArmUpDown.EditValueChanged
        If bIsLoading = True Then Exit Sub
        ' Spin values are stored as they stand, not divided by dUnits as the combo values are.
        udtSetting.FChestLevel = Convert.ToDouble(seFArmUpDown.Value)
        ' Any manual armhole spin change marks the armhole as adjusted. In this file, only the two
        ' armhole reset buttons clear the flag.
        gbArmholeFlag = True
        UpdateStyle()

    End Sub

    Private Sub seFArmLeftRight_Click(sender As Object, e As EventArgs) Handles seFArmLeftRight.EditValueChanged
        If bIsLoading = True Then Exit Sub
        ' The left/right spin drives the front chest width, and the up/down spin drives the front
        ' chest level.
        udtSetting.FChestWidth = Convert.ToDouble(seFArmLeftRight.Value)
        gbArmholeFlag = True
        UpdateStyle()

    End Sub

    Private Sub seBArmUpDown_Click(sender As Object, e As EventArgs) Handles seBArmUpDown.EditValueChanged
        If bIsLoading = True Then Exit Sub
        ' The back armhole spins write BChestLevel and BChestWidth in the same way as the front
        ' ones.
        udtSetting.BChestLevel = Convert.ToDouble(seBArmUpDown.Value)
        gbArmholeFlag = True
        UpdateStyle()

    End Sub

    Private Sub seBArmLeftRight_Click(sender As Object, e As EventArgs) Handles seBArmLeftRight.EditValueChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.BChestWidth = Convert.ToDouble(seBArmLeftRight.Value)
        gbArmholeFlag = True
        UpdateStyle()

    End Sub

#End Region

#Region " Adjust Neckline "

    Private Sub btnFNeckReset_Click(sender As Object, e As EventArgs) Handles btnFNeckReset.Click
        If bIsLoading = True Then Exit Sub
        udtSetting.FNeckHeight = 0 : udtSetting.FNeckWidth = 0
        ' Zeroing non-zero spins fires their handlers, which set gbNeckFlag and redraw. The flag
        ' is cleared afterwards so the last redraw sees no manual neckline adjustment.
        seFNeckUpDown.Value = 0
        seFNeckLeftRight.Value = 0
        gbNeckFlag = False
        UpdateStyle()

    End Sub

    Private Sub btnBNeckReset_Click(sender As Object, e As EventArgs) Handles btnBNeckReset.Click
        If bIsLoading = True Then Exit Sub
        udtSetting.BNeckHeight = 0 : udtSetting.BNeckWidth = 0
        ' The back neckline reset mirrors the front one, clearing height and width together with
        ' the shared gbNeckFlag.
        seBNeckUpDown.Value = 0
        seBNeckLeftRight.Value = 0
        gbNeckFlag = False
        UpdateStyle()

    End Sub

    Private Sub btnFNeckUpDown_Click(sender As Object, e As EventArgs) Handles seFNeckUpDown.EditValueChanged
        If bIsLoading = True Then Exit Sub
        ' Stored as the spin value stands, not divided by dUnits.
        udtSetting.FNeckHeight = Convert.ToDouble(seFNeckUpDown.Value)
        ' Any neckline spin change raises gbNeckFlag, which is shared by the front and back
        ' necklines.
        gbNeckFlag = True
        UpdateStyle()

    End Sub

    Private Sub btnBNeckUpDown_Click(sender As Object, e As EventArgs) Handles seBNeckUpDown.EditValueChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.BNeckHeight = Convert.ToDouble(seBNeckUpDown.Value)
        gbNeckFlag = True
        UpdateStyle()

    End Sub

    Private Sub btnFNeckLeftRight_Click(sender As Object, e As EventArgs) Handles seFNeckLeftRight.EditValueChanged
        If bIsLoading = True Then Exit Sub
        ' Left/right spins set neckline width, and up/down spins set neckline height. All four
        ' spins store their values without dividing by dUnits.
        udtSetting.FNeckWidth = Convert.ToDouble(seFNeckLeftRight.Value)
        gbNeckFlag = True
        UpdateStyle()

    End Sub

    Private Sub btnBNeckLeftRight_Click(sender As Object, e As EventArgs) Handles seBNeckLeftRight.EditValueChanged
        If bIsLoading = True Then Exit Sub
        udtSetting.BNeckWidth = Convert.ToDouble(seBNeckLeftRight.Value)
        gbNeckFlag = True
        UpdateStyle()

    End Sub

#End Region

#Region " Front/Back Crotch Ext "

    Private Sub cmbFCrotchExt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFCrotchExt.SelectedIndexChanged
        ' This handler has no bIsLoading check, so it stores and redraws even while the form is
        ' loading values.
        udtSetting.FCrotchExt = cmbFCrotchExt.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

    Private Sub cmbBCrotchExt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBCrotchExt.SelectedIndexChanged
        ' The back crotch extension is likewise unguarded and redraws on every selection change.
        udtSetting.BCrotchExt = cmbBCrotchExt.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub

#End Region

#Region "Pant Hem Circ"
    Private Sub cmbHemCir_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHemCir.SelectedIndexChanged
        ' The text is rounded to a whole display unit with CInt before division, so a fractional
        ' entry loses its fraction. This handler has no bIsLoading check.
        udtSetting.PantHemCir = CInt(cmbHemCir.Text) / udtGlobal.dUnits
        UpdateStyle()

    End Sub
    Private Sub cmbKneeWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKneeWidth.SelectedIndexChanged
        ' The knee combo's value is stored in KneeCir without rounding, and like the other pant
        ' handlers in this region it runs even during loading.
        udtSetting.KneeCir = cmbKneeWidth.Text / udtGlobal.dUnits
        UpdateStyle()

    End Sub
#End Region

End Class
