' Moves default drafting values between the defaults form controls and the shared records
' udtDefault, udtSetting and udtShell. SaveDefaultGlobals parses each combo box into udtDefault,
' dividing by udtGlobal.dUnits to store base units. It then calls SetNewGlobals to push those
' defaults into the working settings and SetSloperOverlayGlobals to build the sloper overlay, and
' finally updates or inserts the defaults record. ResetFormControls goes the other way,
' multiplying by dUnits for display. Both helpers read udtDefault, so it must be filled before
' they run.
#Region "Imports"
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
#End Region

''' <summary>
''' Declares no fields of its own; every method reads and writes the module-level records
''' udtDefault, udtSetting, udtShell, udtStyle and udtGlobal, and the form controls named in the
''' code.
''' </summary>
Module modDefaultSaveGlobals

#Region "Save Defaults"

    ''' <summary>
    ''' Under Option Strict Off, CDbl parses each control's text, so blank or non-numeric text
    ''' throws and lands in the Catch. Only a complete parse reaches the global, overlay and
    ''' database steps.
    ''' </summary>
    Friend Sub SaveDefaultGlobals()
        Try
            ' Linear values are divided by dUnits to give stored units, and ResetFormControls
            ' multiplies them back. Example: with dUnits = 10, the text "25" is stored as 2.5 and
            ' later redisplayed as "25".
            udtDefault.KneeDepth = CDbl(cmbKneeDepth.Text) / udtGlobal.dUnits
            udtDefault.PantKneeDepth = CDbl(cmbPantKneeDepth.Text) / udtGlobal.dUnits
            udtDefault.BraBustCir = CDbl(cmbBraBustCir.Text) / udtGlobal.dUnits
            udtDefault.BraBustPt = CDbl(cmbBraBustPt.Text) / udtGlobal.dUnits
            udtDefault.BraBustDepth = CDbl(cmbBraBustDepth.Text) / udtGlobal.dUnits
            udtDefault.BustCurve = CDbl(cmbBustCurve.Text) / udtGlobal.dUnits
            udtDefault.BustMound = CDbl(cmbBustMound.Text) / udtGlobal.dUnits
            udtDefault.BustRadius = CDbl(cmbBustRadius.Text) / udtGlobal.dUnits
            udtDefault.CfLength = CDbl(cmbCfLength.Text) / udtGlobal.dUnits
            udtDefault.ShoulderPoint = CDbl(cmbShoulderPoint.Text) / udtGlobal.dUnits
            udtDefault.ShoulderLength = CDbl(cmbShoulderLength.Text) / udtGlobal.dUnits
            udtDefault.ShoulderHeight = CDbl(cmbShoulderHeight.Text) / udtGlobal.dUnits
            udtDefault.SideArmPoint = CDbl(cmbSideArmPoint.Text) / udtGlobal.dUnits
            udtDefault.SideWaistPoint = CDbl(cmbSideWaistPoint.Text) / udtGlobal.dUnits
            udtDefault.SideHipPoint = CDbl(cmbSideHipPoint.Text) / udtGlobal.dUnits
            ' The armhole combo feeds ArmDrop, which SetNewGlobals uses as the fallback for
            ' ArmDropSetting and SetSloperOverlayGlobals copies into the shell.
            udtDefault.ArmDrop = CDbl(cmbArmhole.Text) / udtGlobal.dUnits
            udtDefault.NeckWidth = CDbl(cmbNeckWidth.Text) / udtGlobal.dUnits
            udtDefault.NeckPoint = CDbl(cmbNeckPoint.Text) / udtGlobal.dUnits
            ' Control and field names swap their prefixes: the front-upper control cmbFUDartLength
            ' fills UFDartLength, and likewise for the other three dart lengths.
            udtDefault.UFDartLength = CDbl(cmbFUDartLength.Text) / udtGlobal.dUnits
            udtDefault.UBDartLength = CDbl(cmbBUDartLength.Text) / udtGlobal.dUnits
            udtDefault.LFDartLength = CDbl(cmbFLDartLength.Text) / udtGlobal.dUnits
            udtDefault.LBDartLength = CDbl(cmbBLDartLength.Text) / udtGlobal.dUnits
            udtDefault.BTorsoDartPos = CDbl(cmbBTorsoDartPosition.Text) / udtGlobal.dUnits
            udtDefault.DartOverride = CDbl(cmbDartOverride.Text) / udtGlobal.dUnits
            udtDefault.BustDepth = CDbl(cmbBustDepth.Text) / udtGlobal.dUnits
            ' The bust point combo fills BustApex, which SetNewGlobals later copies to DartPtHorz,
            ' while BustDepth becomes DartPtVert.
            udtDefault.BustApex = CDbl(cmbBustPt.Text) / udtGlobal.dUnits
            udtDefault.FDartPosition = CDbl(cmbFDartPosition.Text) / udtGlobal.dUnits
            udtDefault.BDartPosition = CDbl(cmbBDartPosition.Text) / udtGlobal.dUnits
            udtDefault.BTorsoDartPos = CDbl(cmbBTorsoDartPosition.Text) / udtGlobal.dUnits
            udtDefault.SSMove = CDbl(cmbSsMove.Text) / udtGlobal.dUnits
            udtDefault.CfDrop = CDbl(cmbCfDrop.Text) / udtGlobal.dUnits
            udtDefault.CbDrop = CDbl(cmbCbDrop.Text) / udtGlobal.dUnits
            udtDefault.SsDrop = CDbl(cmbSsDrop.Text) / udtGlobal.dUnits
            udtDefault.FCrotchExt = CDbl(cmbFCrotchExt.Text) / udtGlobal.dUnits
            udtDefault.BCrotchExt = CDbl(cmbBCrotchExt.Text) / udtGlobal.dUnits
            udtDefault.LowWaist = CDbl(cmbLowWaist.Text) / udtGlobal.dUnits
            udtDefault.HipDepth = CDbl(cmbHipDepth.Text) / udtGlobal.dUnits
            ' The spin-editor chest and crotch values are copied without dividing by dUnits, and
            ' ResetFormControls writes them back with CStr. They therefore round-trip unchanged
            ' whatever the unit setting.
            udtDefault.FChestLevel = CDbl(seFArmUpDown.Text)
            udtDefault.BChestLevel = CDbl(seBArmUpDown.Text)
            udtDefault.FChestWidth = CDbl(seFArmLeftRight.Text)
            udtDefault.BChestWidth = CDbl(seBArmLeftRight.Text)
            udtDefault.FCrotchHeight = CDbl(seFPantUpDown.Text)
            udtDefault.FCrotchWidth = CDbl(seFPantLeftRight.Text)
            udtDefault.BCrotchHeight = CDbl(seBPantUpDown.Text)
            udtDefault.BCrotchWidth = CDbl(seBPantLeftRight.Text)
        Catch exc As Exception
            ' A failed CDbl ends the copy at that field, so earlier fields hold new values and
            ' later ones keep old ones. After the error is reported the method returns without
            ' applying or saving the partly updated defaults.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, exc)
            Exit Sub
        End Try

        'global settings
        SetNewGlobals()
        'set sloper overlay globals
        SetSloperOverlayGlobals()
        'now save
        If CheckforDefaultsRecord() Then
            'recordset open then update record
            UpdateDefaultsRecord()
        Else
            'insert new pattern
            SaveDefaultsRecord()
        End If
    End Sub

    ''' <summary>
    ''' Copies udtDefault into the working udtSetting and then computes garment lengths. NeckWidth,
    ''' ShoulderLength, ArmDropSetting and the three drops take the default only when the current
    ''' setting is zero, so a nonzero working value survives. The other fields are overwritten
    ''' unconditionally.
    ''' </summary>
    Friend Sub SetNewGlobals()
        If udtSetting.NeckWidth = 0D Then udtSetting.NeckWidth = udtDefault.NeckWidth
        If udtSetting.ShoulderLength = 0D Then udtSetting.ShoulderLength = udtDefault.ShoulderLength
        If udtSetting.ArmDropSetting = 0D Then udtSetting.ArmDropSetting = udtDefault.ArmDrop
        ' Armdrop is always set to match ArmDropSetting after the zero fallback, so both fields
        ' end up holding the same value.
        udtSetting.Armdrop = udtSetting.ArmDropSetting
        If udtSetting.CfDrop = 0D Then udtSetting.CfDrop = udtDefault.CfDrop
        If udtSetting.CbDrop = 0D Then udtSetting.CbDrop = udtDefault.CbDrop
        If udtSetting.SsDrop = 0D Then udtSetting.SsDrop = udtDefault.SsDrop
        'set depth at knee
        Select Case giGarmentType
            ' Garment types 6 and 8 take the pant knee depth; every other type takes the dress
            ' knee depth.
            Case 6, 8 'pants 'pant skirt
                udtSetting.KneeDepth = udtDefault.PantKneeDepth
            Case Else
                udtSetting.KneeDepth = udtDefault.KneeDepth
        End Select
        ' From here on, each setting is replaced by its default regardless of its current value.
        udtSetting.SideArmPoint = udtDefault.SideArmPoint
        udtSetting.SideWaistPoint = udtDefault.SideWaistPoint
        udtSetting.SideHipPoint = udtDefault.SideHipPoint
        udtSetting.NeckPoint = udtDefault.NeckPoint
        ' The single signed NeckPoint is split into front and back offsets. The front always gets
        ' the negation and the back gets the value itself. Example: 0.25 gives front -0.25 and
        ' back 0.25; -0.25 gives front 0.25 and back -0.25.
        If udtSetting.NeckPoint = 0D Then
            udtSetting.FNeckPoint = 0D
            udtSetting.BNeckPoint = 0D
        ElseIf udtSetting.NeckPoint > 0D Then
            udtSetting.FNeckPoint = -udtSetting.NeckPoint
            udtSetting.BNeckPoint = udtSetting.NeckPoint
        ElseIf udtSetting.NeckPoint < 0D Then
            udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
            udtSetting.BNeckPoint = udtSetting.NeckPoint
        End If
        udtSetting.UFDartLength = udtDefault.UFDartLength
        udtSetting.UBDartLength = udtDefault.UBDartLength
        udtSetting.LFDartLength = udtDefault.LFDartLength
        udtSetting.LBDartLength = udtDefault.LBDartLength
        udtSetting.BShoulderDartLength = udtDefault.BShoulderDartLength
        udtSetting.DartOverride = udtDefault.DartOverride
        udtSetting.FDartPosition = udtDefault.FDartPosition
        udtSetting.BDartPosition = udtDefault.BDartPosition
        udtSetting.BTorsoDartPosition = udtDefault.BTorsoDartPos
        udtSetting.DartPtVert = udtDefault.BustDepth
        udtSetting.DartPtHorz = udtDefault.BustApex
        udtSetting.SSMove = udtDefault.SSMove
        udtSetting.FCrotchExt = udtDefault.FCrotchExt
        udtSetting.BCrotchExt = udtDefault.BCrotchExt
        udtSetting.LowWaist = udtDefault.LowWaist
        ' A zero hip depth is replaced with 8 in udtDefault itself, not only in udtSetting. Later
        ' reads of udtDefault then see 8, including SetSloperOverlayGlobals and the hip depth
        ' combo that ResetFormControls fills.
        If udtDefault.HipDepth = 0D Then udtDefault.HipDepth = 8
        udtSetting.HipDepth = udtDefault.HipDepth
        ' WildCut and BraCupShape go to udtStyle rather than udtSetting.
        udtStyle.WildCut = udtDefault.WildCut
        udtSetting.FChestLevel = udtDefault.FChestLevel
        udtSetting.BChestLevel = udtDefault.BChestLevel
        udtSetting.FChestWidth = udtDefault.FChestWidth
        udtSetting.BChestWidth = udtDefault.BChestWidth
        udtSetting.FCrotchHeight = udtDefault.FCrotchHeight
        udtSetting.BCrotchHeight = udtDefault.BCrotchHeight
        udtSetting.FCrotchWidth = udtDefault.FCrotchWidth
        udtSetting.BCrotchWidth = udtDefault.BCrotchWidth
        udtSetting.ShoulderPoint = udtDefault.ShoulderPoint
        udtSetting.ShoulderHeight = udtDefault.ShoulderHeight
        udtStyle.BraCupShape = udtDefault.BraCupShape
        udtSetting.CfLength = udtDefault.CfLength
        'GET LENGTHS
        Select Case giGarmentType
            Case 8 'skirt
                GetSkirtLength()
            Case Else
                GetSheathLength() 'bodice, sheath, gown
        End Select
        GetSleeveLength()
        GetPantLength()
    End Sub

#End Region

#Region "Reset Form"

    ''' <summary>
    ''' Inverse of the parsing in SaveDefaultGlobals: linear values are multiplied by dUnits and
    ''' shown as text. If any assignment throws, the controls before it already show the new values
    ''' and the rest keep their old text. The error is reported and nothing is saved.
    ''' </summary>
    Friend Sub ResetFormControls()
        'resets mod garment form and other class form controls to defaultshell settings
        Try
            cmbShoulderLength.Text = (udtDefault.ShoulderLength * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = (udtDefault.NeckWidth * udtGlobal.dUnits).ToString
            cmbKneeDepth.Text = (udtDefault.KneeDepth * udtGlobal.dUnits).ToString
            cmbSideArmPoint.Text = (udtDefault.SideArmPoint * udtGlobal.dUnits).ToString
            cmbSideWaistPoint.Text = (udtDefault.SideWaistPoint * udtGlobal.dUnits).ToString
            cmbSideHipPoint.Text = (udtDefault.SideHipPoint * udtGlobal.dUnits).ToString
            cmbCfLength.Text = (udtDefault.CfLength * udtGlobal.dUnits).ToString
            cmbArmhole.Text = (udtDefault.ArmDrop * udtGlobal.dUnits).ToString
            cmbShoulderPoint.Text = (udtDefault.ShoulderPoint * udtGlobal.dUnits).ToString
            cmbShoulderHeight.Text = (udtDefault.ShoulderHeight * udtGlobal.dUnits).ToString
            cmbPantKneeDepth.Text = (udtDefault.PantKneeDepth * udtGlobal.dUnits).ToString
            cmbNeckPoint.Text = (udtDefault.NeckPoint * udtGlobal.dUnits).ToString
            cmbFUDartLength.Text = (udtDefault.UFDartLength * udtGlobal.dUnits).ToString
            cmbBUDartLength.Text = (udtDefault.UBDartLength * udtGlobal.dUnits).ToString
            cmbFLDartLength.Text = (udtDefault.LFDartLength * udtGlobal.dUnits).ToString
            cmbBLDartLength.Text = (udtDefault.LBDartLength * udtGlobal.dUnits).ToString
            cmbDartOverride.Text = (udtDefault.DartOverride * udtGlobal.dUnits).ToString
            cmbBustDepth.Text = (udtDefault.BustDepth * udtGlobal.dUnits).ToString
            cmbBustPt.Text = (udtDefault.BustApex * udtGlobal.dUnits).ToString
            cmbFDartPosition.Text = (udtDefault.FDartPosition * udtGlobal.dUnits).ToString
            cmbBDartPosition.Text = (udtDefault.BDartPosition * udtGlobal.dUnits).ToString
            cmbBTorsoDartPosition.Text = (udtDefault.BTorsoDartPos * udtGlobal.dUnits).ToString
            cmbSsMove.Text = (udtDefault.SSMove * udtGlobal.dUnits).ToString
            cmbCfDrop.Text = (udtDefault.CfDrop * udtGlobal.dUnits).ToString
            cmbCbDrop.Text = (udtDefault.CbDrop * udtGlobal.dUnits).ToString
            cmbSsDrop.Text = (udtDefault.SsDrop * udtGlobal.dUnits).ToString
            cmbFCrotchExt.Text = (udtDefault.FCrotchExt * udtGlobal.dUnits).ToString
            cmbBCrotchExt.Text = (udtDefault.BCrotchExt * udtGlobal.dUnits).ToString
            cmbLowWaist.Text = (udtDefault.LowWaist * udtGlobal.dUnits).ToString
            cmbHipDepth.Text = (udtDefault.HipDepth * udtGlobal.dUnits).ToString
            ' WildCut is a Boolean copied straight to the check box with no unit scaling.
            chkWildCut.Checked = udtDefault.WildCut
            cmbBraBustCir.Text = (udtDefault.BraBustCir * udtGlobal.dUnits).ToString
            cmbBraBustPt.Text = (udtDefault.BraBustPt * udtGlobal.dUnits).ToString
            cmbBraBustDepth.Text = (udtDefault.BraBustDepth * udtGlobal.dUnits).ToString
            cmbBustCurve.Text = (udtDefault.BustCurve * udtGlobal.dUnits).ToString
            cmbBustMound.Text = (udtDefault.BustMound * udtGlobal.dUnits).ToString
            cmbBustRadius.Text = (udtDefault.BustRadius * udtGlobal.dUnits).ToString
            ' The spin editors receive the raw stored numbers, matching the unscaled CDbl reads in
            ' SaveDefaultGlobals.
            seFArmUpDown.Text = CStr(udtDefault.FChestLevel)
            seFArmLeftRight.Text = CStr(udtDefault.FChestWidth)
            seBArmUpDown.Text = CStr(udtDefault.BChestLevel)
            seBArmLeftRight.Text = CStr(udtDefault.BChestWidth)
            seFPantUpDown.Text = CStr(udtDefault.FCrotchHeight)
            seFPantLeftRight.Text = CStr(udtDefault.FCrotchWidth)
            seBPantUpDown.Text = CStr(udtDefault.BCrotchHeight)
            seBPantLeftRight.Text = CStr(udtDefault.BCrotchWidth)

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

#End Region

#Region "Sloper Overlay"

    ''' <summary>
    ''' Builds the sloper overlay record udtShell almost entirely from udtDefault. Unlike
    ''' SetNewGlobals, it has no zero-value fallbacks, so every field listed is overwritten. Eases
    ''' are fixed at zero, both neck depths at 0.5, and each dart count at one. In
    ''' SaveDefaultGlobals it runs after SetNewGlobals, so a zero hip depth has already become 8.
    ''' </summary>
    Friend Sub SetSloperOverlayGlobals()
        'set sloper globals
        udtShell.ChestEase = 0
        udtShell.WaistEase = 0
        udtShell.HipEase = 0
        udtShell.CrotchEase = 0
        ' Finished lengths come from udtSetting rather than udtDefault, so they reflect whatever
        ' the working settings hold when this runs.
        udtShell.FinLength = udtSetting.FinLength
        udtShell.PantsFinLength = udtSetting.PantsFinLength
        ' The shell sleeve length comes from the default wrist length, which the form parsing in
        ' SaveDefaultGlobals does not set.
        udtShell.SleeveLength = udtDefault.SleeveWristLen
        udtShell.FNeckDepth = 0.5
        udtShell.BNeckDepth = 0.5
        udtShell.NeckPoint = udtDefault.NeckPoint
        udtShell.NeckWidth = udtDefault.NeckWidth
        ' Same sign split as SetNewGlobals: front is the negation of NeckPoint and back equals it.
        ' Zero gives zero for both.
        If udtShell.NeckPoint = 0D Then
            udtShell.FNeckPoint = 0D
            udtShell.BNeckPoint = 0D
        ElseIf udtShell.NeckPoint > 0D Then
            udtShell.FNeckPoint = -udtShell.NeckPoint
            udtShell.BNeckPoint = udtShell.NeckPoint
        ElseIf udtShell.NeckPoint < 0D Then
            udtShell.FNeckPoint = Math.Abs(udtShell.NeckPoint)
            udtShell.BNeckPoint = udtShell.NeckPoint
        End If
        ' The shell always takes the default arm drop, even when the working udtSetting kept its
        ' own nonzero value.
        udtShell.ArmDropSetting = udtDefault.ArmDrop
        udtShell.DartOverride = udtDefault.DartOverride
        udtShell.BustDepth = udtDefault.BustDepth
        udtShell.BustApex = udtDefault.BustApex
        udtShell.LFDartLength = udtDefault.LFDartLength
        udtShell.LBDartLength = udtDefault.LBDartLength
        udtShell.UFDartLength = udtDefault.UFDartLength
        udtShell.UBDartLength = udtDefault.UBDartLength
        udtShell.FDartPosition = udtDefault.FDartPosition
        udtShell.BDartPosition = udtDefault.BDartPosition
        udtShell.BTorsoDartPosition = udtDefault.BTorsoDartPos
        udtShell.BShoulderDartLength = udtDefault.BShoulderDartLength
        ' Each torso and waist dart count is fixed at one, independent of any default.
        udtShell.NumFTorsoDarts = 1
        udtShell.NumBTorsoDarts = 1
        udtShell.NumFWaistDarts = 1
        udtShell.NumBWaistDarts = 1
        udtShell.SideArmPoint = udtDefault.SideArmPoint
        udtShell.SideWaistPoint = udtDefault.SideWaistPoint
        udtShell.SideHipPoint = udtDefault.SideHipPoint
        udtShell.LowWaist = udtDefault.LowWaist
        udtShell.SsMove = udtDefault.SSMove
        udtShell.CfDrop = udtDefault.CfDrop
        udtShell.CbDrop = udtDefault.CbDrop
        udtShell.SsDrop = udtDefault.SsDrop
        udtShell.FCrotchExt = udtDefault.FCrotchExt
        udtShell.BCrotchExt = udtDefault.BCrotchExt
        udtShell.HipDepth = udtDefault.HipDepth
        ' The shell always takes the dress knee depth, whereas SetNewGlobals picks the pant knee
        ' depth for garment types 6 and 8.
        udtShell.KneeDepth = udtDefault.KneeDepth
        udtShell.WildCut = udtDefault.WildCut
        udtShell.FChestWidth = udtDefault.FChestWidth
        udtShell.BChestWidth = udtDefault.BChestWidth
        udtShell.FChestLevel = udtDefault.FChestLevel
        udtShell.BChestLevel = udtDefault.BChestLevel
        udtShell.FCrotchHeight = udtDefault.FCrotchHeight
        udtShell.BCrotchHeight = udtDefault.BCrotchHeight
        udtShell.FCrotchWidth = udtDefault.FCrotchWidth
        udtShell.BCrotchWidth = udtDefault.BCrotchWidth
        udtShell.CfLength = udtDefault.CfLength
        udtShell.BraBustCir = udtDefault.BraBustCir
        udtShell.BraBustPt = udtDefault.BraBustPt
        udtShell.BraBustDepth = udtDefault.BraBustDepth
        udtShell.BustCurve = udtDefault.BustCurve
        udtShell.BustMound = udtDefault.BustMound
        udtShell.BustRadius = udtDefault.BustRadius
        udtShell.ShoulderLength = udtDefault.ShoulderLength
        udtShell.ShoulderPoint = udtDefault.ShoulderPoint
        udtShell.ShoulderHeight = udtDefault.ShoulderHeight
    End Sub

#End Region
End Module
