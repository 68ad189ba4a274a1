Imports DevExpress.XtraEditors

''' <summary>
''' Fills the setting lists of the style screens and shows the current style's value in each. The
''' loaders work on the shared controls that the screen's Load*ControlArrays routine has pointed at
''' its own; a control the screen does not have is skipped. Values are stored in inches and shown
''' multiplied by udtGlobal.dUnits and rounded to udtGlobal.RoundUnits, as modLoadFormControls
''' shows them, so the current value is one of the listed entries.
''' </summary>
Module modLoadEComboBoxes

    ''' <summary>
    ''' Stretch levels by udtSetting.StretchType, in the order of GetStretchReduction's table.
    ''' </summary>
    Private ReadOnly sStretchNames() As String = {"No Stretch", "Slight", "Some", "Normal", "Moderate", "Heavy", "Super", "Surge", "Maximum"}

    ''' <summary>
    ''' The bodice settings of the tops, jumpsuit and activewear screens, with their pockets.
    ''' </summary>
    Friend Sub LoadETopsComboBoxes()
        Try
            FillSeamsComboBox()
            FillStretchComboBox(cmbStretch, udtSetting.StretchType)
            FillComboBox(cmbArmhole, -2, 4, 0.25, udtSetting.ArmDropSetting)
            FillComboBox(cmbBustDepth, 6, 15, 0.25, udtSetting.DartPtVert)
            FillComboBox(cmbBustPt, 2, 6, 0.25, udtSetting.DartPtHorz)
            FillComboBox(cmbDartOverride, -1, 1, 0.125, udtSetting.DartOverride)
            FillComboBox(cmbDartWidth, 0, 3, 0.125, udtSetting.DartWidth)
            FillComboBox(cmbFTorsoDartPosition, 1, 8, 0.25, udtSetting.FTorsoDartPosition)
            FillComboBox(cmbBTorsoDartPosition, 1, 8, 0.25, udtSetting.BTorsoDartPosition)
            FillComboBox(cmbFLDartLength, 2, udtSetting.HipDepth, 0.25, udtSetting.LFDartLength)
            FillComboBox(cmbBLDartLength, 2, udtSetting.HipDepth, 0.25, udtSetting.LBDartLength)
            FillComboBox(cmbFUDartLength, 0, 2, 0.25, udtSetting.UFDartLength)
            FillComboBox(cmbBUDartLength, 0, 2, 0.25, udtSetting.UBDartLength)
            FillComboBox(cmbFYokeDepth, 1, 8, 0.25, udtSetting.FYokeDepth)
            FillComboBox(cmbBYokeDepth, 1, 8, 0.25, udtSetting.BYokeDepth)
            FillComboBox(cmbFNeckDepth, 0, 12, 0.25, udtSetting.FNeckDepth)
            FillComboBox(cmbBNeckDepth, 0, 10, 0.25, udtSetting.BNeckDepth)
            FillComboBox(cmbNeckWidth, -0.75, 2, 0.125, udtSetting.NeckWidth)
            FillComboBox(cmbNeckPoint, -1, 1, 0.125, udtSetting.NeckPoint)
            FillComboBox(cmbShoulderLength, -2, 2, 0.25, udtSetting.ShoulderLength)
            FillComboBox(cmbShoulderPoint, -2, 2, 0.25, udtSetting.ShoulderPoint)
            FillComboBox(cmbShoulderHeight, -2, 2, 0.25, udtSetting.ShoulderHeight)
            FillComboBox(cmbSideArmPoint, -1, 1, 0.25, udtSetting.SideArmPoint)
            FillComboBox(cmbSideWaistPoint, -1, 1, 0.25, udtSetting.SideWaistPoint)
            FillComboBox(cmbSideHipPoint, -1, 1, 0.25, udtSetting.SideHipPoint)
            FillComboBox(cmbHipDepth, 2, gdCrotchDepth, 0.25, udtSetting.HipDepth)
            FillComboBox(cmbCfLength, -1, 2, 0.125, udtSetting.CfLength)
            FillComboBox(cmbCfExtension, 0, 3, 0.125, udtSetting.CfExtension)
            FillComboBox(cmbCbExtension, 0, 3, 0.125, udtSetting.CbExtension)
            FillComboBox(cmbButton, 0.25, 2, 0.125, udtSetting.ButtonWidth)
            FillComboBox(cmbTummyAdj, 0, 3, 0.125, udtSetting.TummyAdj)
            FillComboBox(cmbRaiseWaist, 0, 4, 0.25, udtSetting.RaiseWaist)
            FillWholeComboBox(cmbBlousing, 0, 4, udtSetting.Blousing)
            FillWholeComboBox(cmbFlare, 0, 12, udtSetting.HemFlare)
            FillWholeComboBox(cmbFlareDepth, 0, udtSetting.FinLength, udtSetting.FlareDepth)
            ' The jumpsuit screen's length is the pant length; the others show the length from the
            ' back neck, Cb plus FinLength.
            If giGarmentType = 5 Then
                FillWholeComboBox(cmbLength, 1, gdSideseam, udtSetting.PantsFinLength)
            Else
                FillWholeComboBox(cmbLength, udtMeas.Cb - 6, udtMeas.Cb + gdSideseam, udtMeas.Cb + udtSetting.FinLength)
            End If
            FillPocketComboBoxes()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub LoadESleeveComboBoxes()
        Try
            FillComboBox(cmbSleeveLength, 2, gdShWrist + 4, 0.5, udtSetting.SleeveLength)
            FillComboBox(cmbSleeveHemCir, 6, 30, 0.5, udtSetting.SleeveHemCir)
            FillComboBox(cmbSleeveCuffWidth, 0.5, 4, 0.25, udtSetting.SleeveCuffWidth)
            FillComboBox(cmbSleeveCapHeight, 3, 8, 0.25, udtSetting.SleeveCapHeight)
            FillComboBox(cmbSleeveElbowCir, 8, 20, 0.25, udtSetting.SleeveElbowCir)
            FillComboBox(cmbSleeveElbowDepth, 8, 16, 0.25, udtSetting.SleeveElbowDepth)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub LoadECollarComboBoxes()
        Try
            FillComboBox(cmbCollar, 1, 6, 0.25, udtSetting.CollarWidth)
            FillComboBox(cmbCollarBandWidth, 0.5, 2, 0.125, udtSetting.CollarBandWidth)
            FillComboBox(cmbNotchWidth, 0.5, 3, 0.125, udtSetting.NotchWidth)
            FillComboBox(cmbNotchDepth, 0.5, 3, 0.125, udtSetting.NotchDepth)
            FillComboBox(cmbNotchPoint, 0, 3, 0.125, udtSetting.NotchPoint)
            FillComboBox(cmbNotchAngle, 0, 90, 5, udtSetting.NotchAngle)
            FillComboBox(cmbLapelAngle, 0, 90, 5, udtSetting.LapelAngle)
            FillComboBox(cmbLapelWidth, 1, 5, 0.25, udtSetting.LapelWidth)
            FillComboBox(cmbPeakDepth, 0, 3, 0.125, udtSetting.PeakDepth)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub LoadEEaseComboBoxes()
        Try
            FillComboBox(cmbChestEase, -4, 12, 0.25, udtSetting.ChestEase)
            FillComboBox(cmbWaistEase, -4, 12, 0.25, udtSetting.WaistEase)
            FillComboBox(cmbHipEase, -4, 12, 0.25, udtSetting.HipEase)
            FillComboBox(cmbCrotchEase, 0, 4, 0.25, udtSetting.CrotchEase)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub LoadEPantsComboBoxes()
        Try
            FillSeamsComboBox()
            FillStretchComboBox(cmbStretch, udtSetting.StretchType)
            FillComboBox(cmbHipDepth, 2, gdCrotchDepth, 0.25, udtSetting.HipDepth)
            FillComboBox(cmbHipShape, -1, 1, 0.125, udtSetting.HipShape)
            FillComboBox(cmbFCrotchExt, -1, 3, 0.25, udtSetting.FCrotchExt)
            FillComboBox(cmbBCrotchExt, -1, 3, 0.25, udtSetting.BCrotchExt)
            FillComboBox(cmbKneeDepth, gdSideseam / 3, gdSideseam / 1.5, 0.5, udtSetting.KneeDepth)
            FillComboBox(cmbKneeWidth, 10, 30, 0.5, udtSetting.KneeCir)
            FillComboBox(cmbYokeDepth, 1, 8, 0.25, udtSetting.FYokeDepth)
            FillComboBox(cmbCuffWidth, 0, 4, 0.25, udtSetting.PantCuffWidth)
            FillWholeComboBox(cmbLength, 1, gdSideseam, udtSetting.PantsFinLength)
            FillWholeComboBox(cmbHemCir, 8, 40, udtSetting.PantHemCir)
            FillWholeComboBox(cmbFlare, 0, 12, udtSetting.PantFlare)
            FillWholeComboBox(cmbPanelWidth, 0, 12, udtSetting.PantPanelWidth)
            FillWaistComboBoxes()
            FillTrimComboBoxes()
            FillPocketComboBoxes()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub LoadESkirtComboBoxes()
        Try
            FillSeamsComboBox()
            FillStretchComboBox(cmbStretch, udtSetting.StretchType)
            FillComboBox(cmbHipDepth, 2, gdCrotchDepth, 0.25, udtSetting.HipDepth)
            FillComboBox(cmbYokeDepth, 1, 8, 0.25, udtSetting.SkirtYokeDepth)
            FillComboBox(cmbButton, 0.25, 2, 0.125, udtSetting.ButtonWidth)
            FillComboBox(cmbCfExtension, 0, 3, 0.125, udtSetting.CfExtension)
            FillComboBox(cmbCbExtension, 0, 3, 0.125, udtSetting.CbExtension)
            FillComboBox(cmbKickPleat, 4, 12, 0.5, udtSetting.KickPleatHeight)
            FillComboBox(cmbSkirtGathers, 0, 20, 0.5, udtSetting.SkirtGathers)
            FillWholeComboBox(cmbLength, 5, gdSideseam + 20, udtSetting.FinLength)
            FillWholeComboBox(cmbFlare, 0, 12, udtSetting.HemFlare)
            FillWholeComboBox(cmbFlareDepth, 0, udtSetting.FinLength, udtSetting.FlareDepth)
            FillWholeComboBox(cmbPanelWidth, 0, 12, udtSetting.PantPanelWidth)
            FillWholeComboBox(cmbFHemDepth, 0, 10, udtSetting.FrontHemDepth)
            FillWholeComboBox(cmbBHemDepth, 0, 10, udtSetting.BackHemDepth)
            ' A count of pleats, not a length, so it is listed without units.
            If cmbNumPleats IsNot Nothing AndAlso Not cmbNumPleats.IsDisposed Then
                cmbNumPleats.Properties.Items.Clear()
                For iPleats As Integer = 1 To 20
                    cmbNumPleats.Properties.Items.Add(iPleats)
                Next
                cmbNumPleats.Text = udtSetting.NumPleats.ToString
            End If
            FillWaistComboBoxes()
            FillTrimComboBoxes()
            FillPocketComboBoxes()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The leg, crotch and sleeve settings only the activewear screen has; its bodice, sleeve,
    ''' collar and ease lists come from the shared loaders.
    ''' </summary>
    Friend Sub LoadEActivewearComboBoxes()
        Try
            FillComboBox(cmbFCrotchExt, -1, 3, 0.25, udtSetting.FCrotchExt)
            FillComboBox(cmbBCrotchExt, -1, 3, 0.25, udtSetting.BCrotchExt)
            FillComboBox(cmbCrotchWidth, 1, 6, 0.25, udtSetting.CrotchWidth)
            FillComboBox(cmbKneeDepth, gdSideseam / 3, gdSideseam / 1.5, 0.5, udtSetting.KneeDepth)
            FillComboBox(cmbKneeWidth, 10, 30, 0.5, udtSetting.KneeCir)
            FillComboBox(cmbCuffWidth, 0, 4, 0.25, udtSetting.PantCuffWidth)
            FillWholeComboBox(cmbInseamLength, 1, gdSideseam, udtSetting.PantsFinLength)
            FillWholeComboBox(cmbHemCir, 8, 40, udtSetting.PantHemCir)
            FillWholeComboBox(cmbPantFlare, 0, 12, udtSetting.PantFlare)
            FillComboBox(cmbSleeveCuffLength, 0, 4, 0.25, udtSetting.SleeveCuffLength)
            FillComboBox(cmbSleeveGathers, 0, 12, 0.5, udtSetting.SleeveGathers)
            FillComboBox(cmbSleeveHemWidth, 0.25, 3, 0.125, udtSetting.SleeveHemWidth)
            FillComboBox(cmbSleevePleatWidth, 0, 3, 0.25, udtSetting.SleevePleatWidth)
            FillWholeComboBox(cmbSleeveFlare, 0, 10, udtSetting.SleeveFlare)
            FillTrimComboBoxes()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub LoadESwimwearComboBoxes()
        Try
            FillSeamsComboBox()
            FillStretchComboBox(cmbStretch, udtSetting.StretchType)
            FillStretchComboBox(cmbPantyStretch, udtSetting.PantyStretchType)
            FillComboBox(cmbArmhole, -2, 4, 0.25, udtSetting.ArmDropSetting)
            FillComboBox(cmbFNeckDepth, 0, 12, 0.25, udtSetting.FNeckDepth)
            FillComboBox(cmbBNeckDepth, 0, 10, 0.25, udtSetting.BNeckDepth)
            FillComboBox(cmbNeckWidth, -0.75, 2, 0.125, udtSetting.NeckWidth)
            FillComboBox(cmbNeckPoint, -1, 1, 0.125, udtSetting.NeckPoint)
            FillComboBox(cmbShoulderLength, -2, 2, 0.25, udtSetting.ShoulderLength)
            FillComboBox(cmbShoulderPoint, -2, 2, 0.25, udtSetting.ShoulderPoint)
            FillComboBox(cmbShoulderHeight, -2, 2, 0.25, udtSetting.ShoulderHeight)
            FillComboBox(cmbHipDepth, 2, gdCrotchDepth, 0.25, udtSetting.HipDepth)
            FillComboBox(cmbCfLength, -1, 2, 0.125, udtSetting.CfLength)
            FillComboBox(cmbCfExtension, 0, 3, 0.125, udtSetting.CfExtension)
            FillComboBox(cmbCbExtension, 0, 3, 0.125, udtSetting.CbExtension)
            FillComboBox(cmbCrotchWidth, 1, 6, 0.25, udtSetting.CrotchWidth)
            FillComboBox(cmbStrapWidth, 0.25, 3, 0.125, udtSetting.StrapWidth)
            FillComboBox(cmbRaiseWaist, 0, 4, 0.25, udtSetting.RaiseWaist)
            FillWholeComboBox(cmbFlare, 0, 12, udtSetting.HemFlare)
            FillWholeComboBox(cmbLength, 0, gdSideseam, udtSetting.FinLength)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The body and leg settings of the infants screen; its sleeve and collar lists come from the
    ''' shared loaders. Its length is entered from the back neck, as ComboBoxSelected reads it,
    ''' except for style I1100-C.
    ''' </summary>
    Friend Sub LoadEInfantsComboBoxes()
        Try
            FillSeamsComboBox()
            FillStretchComboBox(cmbStretch, udtSetting.StretchType)
            FillComboBox(cmbArmhole, -2, 4, 0.25, udtSetting.ArmDropSetting)
            FillComboBox(cmbFNeckDepth, 0, 12, 0.25, udtSetting.FNeckDepth)
            FillComboBox(cmbBNeckDepth, 0, 10, 0.25, udtSetting.BNeckDepth)
            FillComboBox(cmbNeckWidth, -0.75, 2, 0.125, udtSetting.NeckWidth)
            FillComboBox(cmbNeckPoint, -1, 1, 0.125, udtSetting.NeckPoint)
            FillComboBox(cmbShoulderLength, -2, 2, 0.25, udtSetting.ShoulderLength)
            FillComboBox(cmbShoulderPoint, -2, 2, 0.25, udtSetting.ShoulderPoint)
            FillComboBox(cmbShoulderHeight, -2, 2, 0.25, udtSetting.ShoulderHeight)
            FillComboBox(cmbButton, 0.25, 2, 0.125, udtSetting.ButtonWidth)
            FillComboBox(cmbChestEase, -4, 12, 0.25, udtSetting.ChestEase)
            FillComboBox(cmbCrotchEase, 0, 4, 0.25, udtSetting.CrotchEase)
            FillComboBox(cmbFCrotchExt, -1, 3, 0.25, udtSetting.FCrotchExt)
            FillComboBox(cmbBCrotchExt, -1, 3, 0.25, udtSetting.BCrotchExt)
            FillComboBox(cmbCrotchWidth, 1, 6, 0.25, udtSetting.CrotchWidth)
            FillComboBox(cmbElastic, 0.25, 2, 0.125, udtSetting.ElasticWidth)
            FillComboBox(cmbFootLength, 2, 8, 0.25, udtSetting.FootLength)
            FillComboBox(cmbSkirtGathers, 0, 20, 0.5, udtSetting.SkirtGathers)
            FillWholeComboBox(cmbPantLength, 1, gdSideseam, udtSetting.PantsFinLength)
            If udtStyle.StyleName = "I1100-C" Then
                FillWholeComboBox(cmbLength, 1, gdSideseam, udtSetting.FinLength)
            Else
                Dim iNeckToWaist As Integer = CInt(udtMeas.Cb - udtSetting.BNeckDepth)
                FillWholeComboBox(cmbLength, iNeckToWaist - 6, iNeckToWaist + gdSideseam, iNeckToWaist + udtSetting.FinLength)
            End If
            FillTrimComboBoxes()
            FillPocketComboBoxes()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The waist, dart and drop settings shared by the pants and skirt screens.
    ''' </summary>
    Private Sub FillWaistComboBoxes()
        FillComboBox(cmbWaistband, 0.5, 3, 0.25, udtSetting.WaistbandWidth)
        FillComboBox(cmbFLDartLength, 2, udtSetting.HipDepth, 0.25, udtSetting.LFDartLength)
        FillComboBox(cmbBLDartLength, 2, udtSetting.HipDepth, 0.25, udtSetting.LBDartLength)
        FillComboBox(cmbFDartPosition, 1, 8, 0.25, udtSetting.FDartPosition)
        FillComboBox(cmbBDartPosition, 1, 8, 0.25, udtSetting.BDartPosition)
        FillComboBox(cmbSsMove, -2, 2, 0.125, udtSetting.SSMove)
        FillComboBox(cmbCfDrop, -3, gdCrotchDepth / 1.5, 0.25, udtSetting.CfDrop)
        FillComboBox(cmbCbDrop, -3, gdCrotchDepth / 1.5, 0.25, udtSetting.CbDrop)
        FillComboBox(cmbSsDrop, -3, gdCrotchDepth / 1.5, 0.25, udtSetting.SsDrop)
        FillComboBox(cmbLowWaist, udtMeas.WaistCir - 10, udtMeas.WaistCir + 10, 0.25, udtSetting.LowWaist)
        FillComboBox(cmbPleatWidth, 0.5, 4, 0.25, udtSetting.PleatWidth)
    End Sub

    ''' <summary>
    ''' Godets, ruffles and points at the hem.
    ''' </summary>
    Private Sub FillTrimComboBoxes()
        FillComboBox(cmbGodetHeight, 4, 16, 0.5, udtSetting.GodetHeight)
        FillComboBox(cmbGodetWidth, 2, 12, 0.5, udtSetting.GodetWidth)
        FillComboBox(cmbRuffleWidth, 1, 8, 0.25, udtSetting.RuffleWidth)
        FillComboBox(cmbRuffleGathers, 0, 12, 0.5, udtSetting.RuffleGathers)
        FillComboBox(cmbPointDepth, 0, 6, 0.25, udtSetting.PointDepth)
    End Sub

    Private Sub FillPocketComboBoxes()
        FillComboBox(cmbUPocketHeight, 2, 8, 0.25, udtSetting.UPocketHeight)
        FillComboBox(cmbUPocketWidth, 2, 8, 0.25, udtSetting.UPocketWidth)
        FillComboBox(cmbLPocketHeight, 3, 10, 0.25, udtSetting.LPocketHeight)
        FillComboBox(cmbLPocketWidth, 3, 10, 0.25, udtSetting.LPocketWidth)
        FillComboBox(cmbPktOpen, 4, 8, 0.25, udtSetting.PktOpen)
        FillComboBox(cmbPktDepth, 1, 6, 0.25, udtSetting.PktDepth)
        FillComboBox(cmbPktBag, 4, 12, 0.25, udtSetting.BagDepth)
    End Sub

    ''' <summary>
    ''' Lists dFrom to dTo by dStep, given in inches, in display units, and shows dValue. A control
    ''' the current screen does not have (Nothing, or left from a closed screen) is skipped.
    ''' </summary>
    Private Sub FillComboBox(cmb As ComboBoxEdit, dFrom As Double, dTo As Double, dStep As Double, dValue As Double)
        If cmb Is Nothing OrElse cmb.IsDisposed Then Exit Sub
        cmb.Properties.Items.Clear()
        For d As Double = dFrom To dTo Step dStep
            cmb.Properties.Items.Add(Math.Round(d * udtGlobal.dUnits, udtGlobal.RoundUnits))
        Next
        cmb.Text = Math.Round(dValue * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
    End Sub

    ''' <summary>
    ''' Whole numbers in display units, for the settings whose handlers read the text with CInt.
    ''' </summary>
    Private Sub FillWholeComboBox(cmb As ComboBoxEdit, dFrom As Double, dTo As Double, dValue As Double)
        If cmb Is Nothing OrElse cmb.IsDisposed Then Exit Sub
        cmb.Properties.Items.Clear()
        For i As Integer = CInt(dFrom * udtGlobal.dUnits) To CInt(dTo * udtGlobal.dUnits)
            cmb.Properties.Items.Add(i)
        Next
        cmb.Text = CInt(dValue * udtGlobal.dUnits).ToString
    End Sub

    Private Sub FillStretchComboBox(cmb As ComboBoxEdit, iStretchType As Integer)
        If cmb Is Nothing OrElse cmb.IsDisposed Then Exit Sub
        cmb.Properties.Items.Clear()
        For Each sName As String In sStretchNames
            cmb.Properties.Items.Add(sName)
        Next
        cmb.SelectedIndex = iStretchType
    End Sub

    ''' <summary>
    ''' In centimetres the seam handlers take exactly these texts, one for each eighth of an inch
    ''' from 0 to 1; in inches the value is listed as it is stored.
    ''' </summary>
    Private Sub FillSeamsComboBox()
        If cmbSeams Is Nothing OrElse cmbSeams.IsDisposed Then Exit Sub
        Select Case udtGlobal.iUnits
            Case 1
                Dim sSeams() As String = {"0", "0.3", "0.6", "1", "1.3", "1.6", "2", "2.5", "3"}
                cmbSeams.Properties.Items.Clear()
                For Each sSeam As String In sSeams
                    cmbSeams.Properties.Items.Add(sSeam)
                Next
                cmbSeams.Text = sSeams(Math.Max(0, Math.Min(8, CInt(udtSetting.SeamAll / 0.125))))
            Case Else
                FillComboBox(cmbSeams, 0, 1, 0.125, udtSetting.SeamAll)
        End Select
    End Sub

End Module
