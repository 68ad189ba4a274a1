' Sets which pattern-option controls are enabled or visible for the current garment, and adjusts
' shared style and setting values to match the chosen style. Two entry points route first on
' udtStyle.GarmentType, then on udtGlobal.BodyType, then on udtStyle.StyleName. EnableControls
' sets up the controls, and EnableStyleTreeOptions reacts when a style-tree node changes. Body
' types 1 and 2 are usually handed to modEnableMControls and modEnableCControls, and the private
' handlers here cover the rest. Handlers read and write the shared udtStyle, udtStyleText,
' udtSetting and udtShowOptions records and may rebuild trees through modStyleTrees; every method
' here reports its own exceptions to GeneralError rather than rethrowing them.
Imports System
Imports System.Reflection.MethodBase
Imports DevExpress.XtraEditors

Module modEnableWControls

  ''' <summary>
  ''' Picks one control-setup handler for the current garment. The handlers in this module mostly
  ''' switch only the controls their style names, and leave every other control as it was, so the
  ''' result depends on the controls' state before the call. Garment types not listed below fall to
  ''' the last branch, which routes by body type to a tops handler.
  ''' </summary>
  Friend Sub EnableControls()
    Try

      ' Body type is tested only after garment type, so one body type can reach different
      ' handlers. For example, GarmentType 6 with BodyType 2 calls EnableCPantsControls, while
      ' GarmentType 8 with BodyType 2 calls EnableCSkirtControls.
      Select Case udtStyle.GarmentType
        Case 1  'Tops
          'if not a style tree, then enable certain combos
          Select Case udtGlobal.BodyType
            Case 0  'Women
              ' P1100-W is sent to the pants handler even though the garment type is 1. Any style
              ' name other than these two leaves the controls unchanged on this path.
              Select Case udtStyle.StyleName
                Case "T1100-W"
                  EnableWTopsControls()
                Case "P1100-W"
                  EnableWPantsControls()
              End Select
            Case 1
              modEnableMControls.EnableMTopsControls()
          End Select

        ' Type 12 ignores body type and goes straight to the accessories handler, whose style
        ' names end in -A.
        Case 12
          EnableAccessoriesControls()

        Case 6
          Select Case udtGlobal.BodyType
            Case 1
              modEnableMControls.EnableMPantsControls()
            Case 2
              modEnableCControls.EnableCPantsControls()
            ' Any body type other than 1 and 2, including 0, gets the pants setup in this module.
            Case Else
              EnableWPantsControls()
          End Select

        ' Type 8 has no branch for body type 1, so every value except 2 uses EnableWSkirtControls.
        Case 8
          Select Case udtGlobal.BodyType
            Case 2
              modEnableCControls.EnableCSkirtControls()
            Case Else
              EnableWSkirtControls()
          End Select

        ' Type 9 ignores body type entirely.
        Case 9
          modEnableCControls.EnableInfantControls()

        Case 11
          Select Case udtGlobal.BodyType
            ' For type 11, body type 2 matches this empty branch and leaves the controls
            ' unchanged. Every other value, including 1, gets the swimwear setup.
            Case 2
            Case Else
              EnableWSwimwearControls()
          End Select
        Case Else
          ' Body type 0, or any value outside 1 and 2, lands in EnableWTopsControls. That handler
          ' then branches on the style name, so its many T, D and J style cases are reached
          ' through this path.
          Select Case udtGlobal.BodyType
            Case 1
              modEnableMControls.EnableMTopsControls()
            Case 2
              modEnableCControls.EnableCTopsControls()
            Case Else
              modEnableWControls.EnableWTopsControls()
          End Select
      End Select

    Catch ex As Exception
      ' Errors are not rethrown. The method's own name, read through reflection, is passed to
      ' GeneralError together with the exception. Any control changes made before the failure stay
      ' in place, and the caller carries on.
      Dim strProcedureName As String = GetCurrentMethod.Name
      GeneralError(strProcedureName, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Runs when a style-tree option changes. sRootNode names the changed node and is passed to each
  ''' handler but swimwear's. They use it to rebuild a tree only when the relevant node changed.
  ''' </summary>
  Friend Sub EnableStyleTreeOptions(ByVal sRootNode As String)
    Try

      ' Routing here differs from EnableControls. Under garment type 1, the style name chooses
      ' between the pants, skirt and tops handlers before body type is looked at.
      Select Case udtStyle.GarmentType
        Case 1  'Tops
          Select Case udtStyle.StyleName
            ' These pants names are matched whatever their suffix, so P1100-M with body type 0
            ' still goes to the handler in this module. Body type alone decides which module
            ' handles the change.
            Case "P1100-W", "P1100-M", "P1100-C"
              Select Case udtGlobal.BodyType
                Case 1
                  modEnableMControls.EnableMPantsStyleTreeOptions(sRootNode)
                Case 2
                  modEnableCControls.EnableCPantsStyleTreeOptions(sRootNode)
                Case Else
                  EnableWPantsStyleTreeOptions(sRootNode)
              End Select
            ' S1100-W and S1100-C share this branch, and only body type 2 leaves this module.
            Case "S1100-W", "S1100-C"
              Select Case udtGlobal.BodyType
                Case 2
                  modEnableCControls.EnableCSkirtStyleTreeOptions(sRootNode)
                Case Else
                  EnableWSkirtStyleTreeOptions(sRootNode)
              End Select
            Case Else
              Select Case udtGlobal.BodyType
                Case 1
                  modEnableMControls.EnableMTopsStyleTreeOptions(sRootNode)
                Case 2
                  modEnableCControls.EnableCTopsStyleTreeOptions(sRootNode)
                Case Else
                  EnableWTopsStyleTreeOptions(sRootNode)
              End Select
          End Select

        Case 6
          Select Case udtGlobal.BodyType
            Case 1
              modEnableMControls.EnableMPantsStyleTreeOptions(sRootNode)
            Case 2
              modEnableCControls.EnableCPantsStyleTreeOptions(sRootNode)
            Case Else
              EnableWPantsStyleTreeOptions(sRootNode)
          End Select

        ' Skirt routing matches EnableControls: only body type 2 goes to modEnableCControls.
        Case 8
          Select Case udtGlobal.BodyType
            Case 2
              modEnableCControls.EnableCSkirtStyleTreeOptions(sRootNode)
            Case Else
              EnableWSkirtStyleTreeOptions(sRootNode)
          End Select

        ' Only body type 0 gets swimwear handling here; 1, 2 and any other value do nothing,
        ' whereas EnableControls skips only 2. The swimwear handler takes no root node, so it runs
        ' its full logic on every change.
        Case 11
          Select Case udtGlobal.BodyType
            Case 0
              EnableWSwimwearStyleTreeOptions()
            Case 1
            Case 2
          End Select

        Case 9
          ' Infant styles go to modEnableCControls whatever the body type, and they receive the
          ' root node.
          modEnableCControls.EnableInfantsStyleTreeOptions(sRootNode)

        Case Else
          ' Garment types with no branch above, including 12, fall back to the tops handlers
          ' chosen by body type.
          Select Case udtGlobal.BodyType
            Case 1
              modEnableMControls.EnableMTopsStyleTreeOptions(sRootNode)
            Case 2
              modEnableCControls.EnableCTopsStyleTreeOptions(sRootNode)
            Case Else
              EnableWTopsStyleTreeOptions(sRootNode)
          End Select

      End Select

    Catch ex As Exception
      Dim strProcedureName As String = GetCurrentMethod.Name
      ' Same reporting as EnableControls: the error goes to GeneralError, and the handler chain
      ' stops where it failed.
      GeneralError(strProcedureName, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Sets up the controls for the T, D and J style names. The shared steps run first and the style
  ''' branch runs last, so a style can override them; T1102-W does this for cmbBYokeDepth and
  ''' cmbButton. Most branches only disable controls, so a control disabled for one style stays
  ''' disabled under the next unless some branch names it again.
  ''' </summary>
  Private Sub EnableWTopsControls()
    Try

      'disable if not needed
      cmbFYokeDepth.Enabled = False
      ' These five controls are always disabled here. Only T1102-W turns cmbBYokeDepth back on,
      ' and the other four stay off for every style in this method.
      cmbBYokeDepth.Enabled = False
      cmbFTorsoDartPosition.Enabled = False
      cmbDartWidth.Enabled = False
      cmbTummyAdj.Enabled = False

      ' Exact comparison with the pocket text. When a pocket is chosen, the size controls are left
      ' as they were rather than enabled; EnableWTopsStyleTreeOptions is what turns them on.
      If udtStyleText.UPocket = "No Pocket" Then
        cmbUPocketHeight.Enabled = False
        cmbUPocketWidth.Enabled = False
      End If

      ' A nonzero HemFlare chosen by the user is kept, and only an unset 0 is replaced: 0 becomes
      ' 3, while 5 stays 5. Every other sweep value disables the flare control without clearing
      ' HemFlare.
      Select Case udtStyle.HemlineSweep
        Case 2
          cmbFlare.Enabled = True
          If udtSetting.HemFlare = 0 Then udtSetting.HemFlare = 3  'default to 15mm
        Case Else
          cmbFlare.Enabled = False
      End Select

      'set closure for body
      Select Case udtStyle.UClosure
        ' UClosure 1, 6 or 8 enables the button control, and any other value, including 0,
        ' disables it. Style branches below can still override this: T1102-W, T1103-W and D1100-W
        ' enable it unconditionally.
        Case 1, 6, 8    'press button, center button = 1, 6 for knit, 8 for wovens
          cmbButton.Enabled = True
        Case Else
          cmbButton.Enabled = False
      End Select

      'enable options that our style needs
      Select Case udtStyle.StyleName
        ' Besides changing controls, T1100-W writes BClosure = 1 into the shared style record
        ' every time it runs, replacing whatever closure was there.
        Case "T1100-W"
          udtStyle.BClosure = 1
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbCollar.Enabled = False
          cmbCollarBandWidth.Enabled = False

        Case "T1101-W"
          'T1101 Open Front, Fitted, No Closure, Short, Stand Up Collar
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          ' T1101-W is the only style in this method that explicitly enables cmbSideWaistPoint;
          ' the others disable it or leave it alone.
          cmbSideWaistPoint.Enabled = True

        Case "T1102-W"
          'Shell with ribbing collar, opt open front button
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbStretch.Enabled = False
          cmbBYokeDepth.Enabled = True
          cmbSideWaistPoint.Enabled = False
          cmbSideHipPoint.Enabled = False
          cmbWaistEase.Enabled = False
          cmbHipEase.Enabled = False
          cmbHipDepth.Enabled = False
          cmbCfExtension.Enabled = False
          cmbCbExtension.Enabled = False
          cmbDartOverride.Enabled = False
          ' T1102-W enables the cuff, collar band and button controls whatever the collar or
          ' closure choice, overriding the closure check above.
          cmbSleeveCuffWidth.Enabled = True
          cmbCollarBandWidth.Enabled = True
          cmbButton.Enabled = True
          'Changed OnChange also 6/1/2016
          cmbShoulderHeight.Enabled = False
          cmbShoulderPoint.Enabled = False

        Case "T1103-W"
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbStretch.Enabled = False
          cmbButton.Enabled = True

          cmbSideWaistPoint.Enabled = False
          cmbSideHipPoint.Enabled = False
          cmbWaistEase.Enabled = False
          cmbHipEase.Enabled = False
          cmbHipDepth.Enabled = False

        Case "T1104-W"
          cmbCollar.Enabled = False
          cmbCollarBandWidth.Enabled = False
          cmbStretch.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          ' T1104-W disables every sleeve-size control but keeps the upper dart lengths, disabling
          ' only the two lower ones.
          cmbSleeveLength.Enabled = False
          cmbSleeveHemCir.Enabled = False
          cmbSleeveCapHeight.Enabled = False
          cmbSleeveElbowCir.Enabled = False
          cmbSleeveElbowDepth.Enabled = False
          cmbSleeveCuffWidth.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBLDartLength.Enabled = False

        Case "T1105-W"
          'set tank top variables
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbCollar.Enabled = False
          cmbCollarBandWidth.Enabled = False
          cmbShoulderHeight.Enabled = False
          cmbShoulderLength.Enabled = False
          cmbShoulderPoint.Enabled = False
          ' T1106-W, T1110-W, D1103-W, D1105-W, D1108-W and D1109-W call the same pair. T1107-W
          ' and J1100-W call only EnableNeckShape, and D1107-W calls only EnableArmShape(False).
          EnableNeckShape()
          EnableArmShape(False)

          'T1105
          cmbSleeveLength.Enabled = False
          cmbSleeveHemCir.Enabled = False
          cmbSleeveCapHeight.Enabled = False
          cmbSleeveElbowCir.Enabled = False
          cmbSleeveElbowDepth.Enabled = False
          cmbSleeveCuffWidth.Enabled = False
          cmbNeckPoint.Enabled = False
          cmbNeckWidth.Enabled = False
          cmbBNeckDepth.Enabled = False

        Case "T1106-W"
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbCollar.Enabled = False
          cmbCollarBandWidth.Enabled = False
          cmbShoulderHeight.Enabled = False
          cmbShoulderLength.Enabled = False
          cmbShoulderPoint.Enabled = False

          cmbFNeckDepth.Enabled = False
          cmbBNeckDepth.Enabled = False
          cmbNeckPoint.Enabled = False
          cmbNeckWidth.Enabled = False
          EnableNeckShape()
          EnableArmShape(False)

          'change sleeve to short sleeve
          cmbSideArmPoint.Enabled = False
          cmbSideWaistPoint.Enabled = False
          cmbSleeveCapHeight.Enabled = False

        Case "T1107-W"
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbCollar.Enabled = False
          cmbCollarBandWidth.Enabled = False
          'T1107
          cmbFNeckDepth.Enabled = False
          cmbBNeckDepth.Enabled = False
          cmbNeckPoint.Enabled = False
          cmbNeckWidth.Enabled = False
          EnableNeckShape()
          cmbSleeveLength.Enabled = False
          cmbSleeveHemCir.Enabled = False
          cmbSleeveCapHeight.Enabled = False
          cmbSleeveElbowCir.Enabled = False
          cmbSleeveElbowDepth.Enabled = False
          cmbSleeveCuffWidth.Enabled = False
          ' T1107-W forces FNeckDepth to 6 and NeckWidth to 1 on every call, and shows each as
          ' setting × udtGlobal.dUnits; with dUnits 2 the boxes show 12 and 2. Unlike T1110-W, the
          ' product is not passed through CInt before ToString. The controls are disabled, so
          ' these values cannot be edited for this style.
          udtSetting.FNeckDepth = 6
          cmbFNeckDepth.Text = (6 * udtGlobal.dUnits).ToString
          udtSetting.NeckWidth = 1
          cmbNeckWidth.Text = (1 * udtGlobal.dUnits).ToString

        ' T1108-W disables exactly the same controls as T1109-W. It also caps FinLength: a value
        ' above 10 is reset to 8, so 12 becomes 8 while 10 stays 10.
        Case "T1108-W"
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbCollar.Enabled = False
          cmbCollarBandWidth.Enabled = False
          cmbFNeckDepth.Enabled = False
          cmbBNeckDepth.Enabled = False
          cmbNeckPoint.Enabled = False
          cmbNeckWidth.Enabled = False
          cmbSideArmPoint.Enabled = False
          cmbSideWaistPoint.Enabled = False
          cmbSideHipPoint.Enabled = False
          cmbWaistEase.Enabled = False
          cmbHipEase.Enabled = False
          cmbCfExtension.Enabled = False
          cmbCbExtension.Enabled = False
          cmbHipDepth.Enabled = False

          'set default length
          If udtSetting.FinLength > 10 Then udtSetting.FinLength = 8

        Case "T1109-W"
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbCollar.Enabled = False
          cmbCollarBandWidth.Enabled = False
          cmbFNeckDepth.Enabled = False
          cmbBNeckDepth.Enabled = False
          cmbNeckPoint.Enabled = False
          cmbNeckWidth.Enabled = False
          cmbSideArmPoint.Enabled = False
          cmbSideWaistPoint.Enabled = False
          cmbSideHipPoint.Enabled = False
          cmbWaistEase.Enabled = False
          cmbHipEase.Enabled = False
          cmbCfExtension.Enabled = False
          cmbCbExtension.Enabled = False
          cmbHipDepth.Enabled = False

        Case "T1110-W"
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
          cmbCollar.Enabled = False
          cmbCollarBandWidth.Enabled = False
          cmbSideArmPoint.Enabled = False
          cmbSideWaistPoint.Enabled = False
          cmbSideHipPoint.Enabled = False
          EnableNeckShape()
          EnableArmShape(False)
          cmbShoulderHeight.Enabled = False
          cmbShoulderLength.Enabled = False
          cmbShoulderPoint.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbNeckPoint.Enabled = False
          cmbCfLength.Enabled = False
          cmbWaistEase.Enabled = False
          cmbHipEase.Enabled = False
          cmbSleeveCapHeight.Enabled = False
          cmbHipDepth.Enabled = False
          ' T1110-W forces SleeveHemCir to 14 and shows it rounded by CInt, which rounds halves to
          ' the even number. With dUnits 1.5 the text is 21; with dUnits 1.25 the product 17.5
          ' becomes 18.
          udtSetting.SleeveHemCir = 14
          cmbSleeveHemCir.Text = CInt(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString

        Case "T1111-W"
          cmbCfLength.Enabled = False
          cmbCollar.Enabled = False
          cmbNeckPoint.Enabled = False
          cmbNeckWidth.Enabled = False
          cmbFlareDepth.Enabled = False
          cmbFNeckDepth.Enabled = False
          cmbShoulderHeight.Enabled = False
          cmbShoulderLength.Enabled = False
          cmbShoulderPoint.Enabled = False

        Case "T1113-W"
          ' T1113-W calls ChangeFrontNeckDepth first, then disables only cmbCfLength, so the
          ' shared steps above otherwise stay in force.
          ChangeFrontNeckDepth()

          cmbCfLength.Enabled = False

        ' D1100-W is the only branch here that enables cmbBlousing. It also enables the button and
        ' cuff controls whatever the closure.
        Case "D1100-W"
          cmbStretch.Enabled = False
          cmbButton.Enabled = True
          cmbBlousing.Enabled = True
          cmbSleeveCuffWidth.Enabled = True

        Case "D1101-W"
          cmbStretch.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
          cmbShoulderHeight.Enabled = False
          cmbShoulderLength.Enabled = False
          cmbShoulderPoint.Enabled = False
          cmbSideWaistPoint.Enabled = False
          cmbSideHipPoint.Enabled = False
          cmbHipEase.Enabled = False
          cmbWaistEase.Enabled = False
          ' Enabling cmbFlare here overrides the HemlineSweep check above, so D1101-W and D1102-W
          ' show flare whatever the sweep. The default HemFlare of 3 is not applied in that case.
          cmbFlare.Enabled = True 'Temp. 10/27/11
          cmbHipDepth.Enabled = False

        Case "D1102-W"
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbCfExtension.Enabled = False
          cmbCbExtension.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
          cmbShoulderHeight.Enabled = False
          cmbShoulderLength.Enabled = False
          cmbShoulderPoint.Enabled = False
          cmbSideArmPoint.Enabled = False
          cmbSideWaistPoint.Enabled = False
          cmbSideHipPoint.Enabled = False
          cmbStretch.Enabled = False
          cmbWaistEase.Enabled = False
          cmbHipEase.Enabled = False
          cmbFlare.Enabled = True
          cmbHipDepth.Enabled = False

        Case "D1103-W" 'Sleeveless DTY1137
          cmbShoulderHeight.Enabled = False
          cmbShoulderLength.Enabled = False
          cmbShoulderPoint.Enabled = False
          cmbStretch.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbCollar.Enabled = False
          cmbCollarBandWidth.Enabled = False
          cmbSleeveLength.Enabled = False
          cmbSleeveHemCir.Enabled = False
          cmbSleeveCapHeight.Enabled = False
          cmbSleeveElbowCir.Enabled = False
          cmbSleeveElbowDepth.Enabled = False
          cmbSleeveCuffWidth.Enabled = False
          cmbFNeckDepth.Enabled = False
          cmbBNeckDepth.Enabled = False
          cmbNeckPoint.Enabled = False
          cmbNeckWidth.Enabled = False
          EnableNeckShape()
          EnableArmShape(False)

        Case "D1104-W"
          cmbStretch.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False

        Case "D1105-W"
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
          cmbCollar.Enabled = False
          cmbCollarBandWidth.Enabled = False
          cmbFNeckDepth.Enabled = False
          cmbBNeckDepth.Enabled = False
          cmbNeckPoint.Enabled = False
          cmbNeckWidth.Enabled = False
          cmbSideArmPoint.Enabled = False
          cmbSideWaistPoint.Enabled = False
          cmbSideHipPoint.Enabled = False
          EnableNeckShape()
          EnableArmShape(False)
          cmbShoulderHeight.Enabled = False
          cmbShoulderLength.Enabled = False
          cmbShoulderPoint.Enabled = False

        Case "D1106-W"
          cmbStretch.Enabled = False
          cmbCollar.Enabled = False
          cmbCollarBandWidth.Enabled = False
          ' D1106-W is the only branch in this method that enables cmbRaiseWaist.
          cmbRaiseWaist.Enabled = True
          cmbSleeveLength.Enabled = False
          cmbSleeveHemCir.Enabled = False

        Case "D1107-W" 'Wide Legs strap locaed at side seam DTY1153, Style fully validated 10/26/11
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
          cmbCollar.Enabled = False
          cmbCollarBandWidth.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbSideArmPoint.Enabled = False
          cmbSideWaistPoint.Enabled = False
          cmbSideHipPoint.Enabled = False
          ' D1107-W calls EnableArmShape(False) without EnableNeckShape. It disables cmbNeckPoint
          ' but leaves the neck depth and width controls as they were.
          EnableArmShape(False)
          cmbShoulderHeight.Enabled = False
          cmbShoulderLength.Enabled = False
          cmbShoulderPoint.Enabled = False
          cmbSleeveCapHeight.Enabled = False
          cmbNeckPoint.Enabled = False
          cmbHipEase.Enabled = False
          cmbWaistEase.Enabled = False
          cmbHipDepth.Enabled = False
          cmbCfExtension.Enabled = False
          cmbCbExtension.Enabled = False

        Case "D1108-W" 'Sleeveless DTY1153
          cmbStretch.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
          cmbCollar.Enabled = False
          cmbCollarBandWidth.Enabled = False
          cmbFNeckDepth.Enabled = False
          cmbBNeckDepth.Enabled = False
          cmbNeckPoint.Enabled = False
          cmbNeckWidth.Enabled = False
          cmbSideArmPoint.Enabled = False
          cmbSideWaistPoint.Enabled = False
          cmbSideHipPoint.Enabled = False
          EnableNeckShape()
          EnableArmShape(False)
          cmbShoulderHeight.Enabled = False
          cmbShoulderLength.Enabled = False
          cmbShoulderPoint.Enabled = False
          ' D1108-W is the only style in this method that disables cmbChestEase.
          cmbChestEase.Enabled = False
          cmbWaistEase.Enabled = False
          cmbCfLength.Enabled = False
          cmbHipDepth.Enabled = False
          cmbCfExtension.Enabled = False
          cmbCbExtension.Enabled = False

        Case "D1109-W" 'Classic DT1156
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbCollar.Enabled = False
          cmbCollarBandWidth.Enabled = False
          cmbSleeveLength.Enabled = False
          cmbSleeveHemCir.Enabled = False
          cmbSleeveCapHeight.Enabled = False
          cmbSleeveElbowCir.Enabled = False
          cmbSleeveElbowDepth.Enabled = False
          cmbSleeveCuffWidth.Enabled = False
          cmbSideArmPoint.Enabled = False
          cmbSideWaistPoint.Enabled = False
          cmbSideHipPoint.Enabled = False
          EnableNeckShape()
          EnableArmShape(False)
          cmbShoulderHeight.Enabled = False
          cmbShoulderLength.Enabled = False
          cmbShoulderPoint.Enabled = False
          cmbCfLength.Enabled = False
          cmbNeckPoint.Enabled = False

        Case "J1100-W" 'DTY1156
          cmbStretch.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          EnableNeckShape()
          cmbFLDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbHipDepth.Enabled = False
          cmbCfExtension.Enabled = False
          cmbCbExtension.Enabled = False
        ' J1101-W to J1103-W disable only stretch, blousing and raise waist, and J1101-W also
        ' disables the collar pair. Their dart controls stay as the shared steps left them.
        Case "J1101-W"
          cmbStretch.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbCollar.Enabled = False
          cmbCollarBandWidth.Enabled = False
        Case "J1102-W"
          cmbStretch.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
        Case "J1103-W"
          cmbStretch.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
        Case "J1104-W"
          cmbStretch.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
        Case "J1105-W"
          cmbStretch.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
          ' J1105-W differs from J1104-W and J1106-W only by this call, which passes 2 to
          ' ChangeFinishedLength.
          ChangeFinishedLength(2)
        Case "J1106-W"
          cmbStretch.Enabled = False
          cmbBlousing.Enabled = False
          cmbRaiseWaist.Enabled = False
          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBustDepth.Enabled = False
          cmbBustPt.Enabled = False
          cmbDartOverride.Enabled = False
          cmbFTorsoDartPosition.Enabled = False
          cmbBTorsoDartPosition.Enabled = False
          cmbDartWidth.Enabled = False
      End Select

    Catch ex As Exception
      Dim strProcedureName As String = GetCurrentMethod.Name
      GeneralError(strProcedureName, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Re-evaluates the tops controls after a style-tree change. Unlike EnableWTopsControls, it turns
  ''' controls both on and off from the current style values. It then applies per-style adjustments
  ''' that may write new neckline, collar, armhole and sleeve values into udtStyle and udtStyleText.
  ''' Steps run in a fixed order, and a later step wins where it touches the same control.
  ''' </summary>
  Private Sub EnableWTopsStyleTreeOptions(ByVal sRootNode As String)
    Try

      'hemline sweep
      Select Case udtStyle.HemlineSweep
        Case 2  'Flare
          cmbFlare.Enabled = True
          If udtSetting.HemFlare = 0 Then udtSetting.HemFlare = 3 '15mm
        Case Else
          cmbFlare.Enabled = False
      End Select

      'set closure for body
      Select Case udtStyle.UClosure
        Case 1, 6, 8    'press button, center button = 1, 6 for knit, 8 for wovens
          cmbButton.Enabled = True
        Case Else
          cmbButton.Enabled = False
      End Select

      ' Unlike EnableWTopsControls, any pocket other than the exact text No Pocket re-enables both
      ' size controls.
      If udtStyleText.UPocket = "No Pocket" Then
        cmbUPocketHeight.Enabled = False
        cmbUPocketWidth.Enabled = False
      Else
        cmbUPocketHeight.Enabled = True
        cmbUPocketWidth.Enabled = True
      End If

      ' WaistFit 3 disables the waist controls. The cmbSideWaistPoint value set here is
      ' overwritten by the dart check below, so with WaistFit 3 and one front dart it ends
      ' enabled.
      If udtStyle.WaistFit = 3 Then
        cmbWaistEase.Enabled = False
        cmbSideWaistPoint.Enabled = False
        cmbHipDepth.Enabled = False
      Else
        cmbWaistEase.Enabled = True
        cmbSideWaistPoint.Enabled = True
        cmbHipDepth.Enabled = True
      End If

      ' CollarStyle 0 disables both collar controls; otherwise the band-width control takes
      ' udtStyle.CollarBand directly. For T1101-W and J1105-W this reads the collar style before
      ' the branch at the end of this method changes it, so the controls reflect the old value
      ' until the next call.
      If udtStyle.CollarStyle = 0 Then
        cmbCollar.Enabled = False
        cmbCollarBandWidth.Enabled = False
      Else
        cmbCollar.Enabled = True
        cmbCollarBandWidth.Enabled = udtStyle.CollarBand
      End If

      'Turn on Sleeve Length option if needed
      If sRootNode = "SleeveStyle" Then
        ' Sleeve styles 0 and 38 hide the sleeve-length option and disable the six sleeve
        ' controls. Any other style only sets the flag back to True and does not re-enable those
        ' controls here. This block and the tree rebuild run only when the changed node is
        ' SleeveStyle.
        If udtStyle.SleeveStyle = 0 Or udtStyle.SleeveStyle = 38 Then
          udtShowOptions.SleeveLenOption = False
          cmbSleeveLength.Enabled = False
          cmbSleeveHemCir.Enabled = False
          cmbSleeveCapHeight.Enabled = False
          cmbSleeveElbowCir.Enabled = False
          cmbSleeveElbowDepth.Enabled = False
          cmbSleeveCuffWidth.Enabled = False
        Else
          udtShowOptions.SleeveLenOption = True
        End If
        'Update sleeve tree
        modStyleTrees.SetStyleOptionsTree()
      End If

      ' Dart checks run from general to specific. This one sets all four lengths and the side
      ' waist point from both counts, and the back and front checks then narrow them. With 2 front
      ' darts and 0 back darts, all five are enabled here; the back check then disables BU, BL and
      ' the back position, and the front check keeps FU and FL on.
      If udtStyle.NumFTorsoDarts = 0 And udtStyle.NumBTorsoDarts = 0 Then
        cmbFUDartLength.Enabled = False
        cmbFLDartLength.Enabled = False
        cmbBUDartLength.Enabled = False
        cmbBLDartLength.Enabled = False
        cmbSideWaistPoint.Enabled = False
      Else
        cmbFUDartLength.Enabled = True
        cmbFLDartLength.Enabled = True
        cmbBUDartLength.Enabled = True
        cmbBLDartLength.Enabled = True
        cmbSideWaistPoint.Enabled = True
      End If
      'back darts
      If udtStyle.NumBTorsoDarts = 0 Then
        cmbBLDartLength.Enabled = False
        cmbBUDartLength.Enabled = False
        cmbBTorsoDartPosition.Enabled = False
      Else
        cmbBLDartLength.Enabled = True
        cmbBUDartLength.Enabled = True
        cmbBTorsoDartPosition.Enabled = True
      End If
      'front darts
      If udtStyle.NumFTorsoDarts = 0 Then
        cmbFLDartLength.Enabled = False
        cmbFUDartLength.Enabled = False
      Else
        cmbFLDartLength.Enabled = True
        cmbFUDartLength.Enabled = True
      End If

      'Hemline Sweep
      Select Case udtStyle.HemlineSweep
        ' This second sweep check repeats the flare decision and adds cmbFlareDepth. Only the
        ' first check fills in the default HemFlare.
        Case 2  'Flare
          cmbFlare.Enabled = True
          cmbFlareDepth.Enabled = True
        Case Else
          cmbFlare.Enabled = False
          cmbFlareDepth.Enabled = False
      End Select

      Select Case udtStyle.StyleName
        Case "T1101-W"
          'T1101 Open Front, Fitted, No Closure, Short, Stand Up Collar
          'Set Open Front Button No Closure
          Select Case udtStyle.FNeckline
            ' T1101-W derives the back neckline and the collar from the front neckline, setting
            ' each code together with its display text. Any front neckline not listed gets back
            ' neckline 1 with collar 38.
            Case 33
              udtStyle.BNeckline = 17     'Crew (pullover)
              udtStyleText.BNeckline = "Crew"
              udtStyle.CollarStyle = 29   'ribbing collar
              udtStyleText.CollarStyle = "Ribbing"

            Case 4
              udtStyle.BNeckline = 4
              udtStyleText.BNeckline = "Boat"
              udtStyle.CollarStyle = 0    'No collar
              udtStyleText.CollarStyle = "No Collar"
            Case 2, 3
              'Jewel Neckline zip
              udtStyle.BNeckline = 1
              udtStyle.CollarStyle = 0    'No collar
              udtStyleText.CollarStyle = "No Collar"
              udtStyleText.BNeckline = "Jewel"
            Case Else
              'Jewel Neckline with binding
              udtStyle.BNeckline = 1
              udtStyle.CollarStyle = 38
              udtStyleText.CollarStyle = "Binding"
              udtStyleText.BNeckline = "Jewel"
          End Select
          ' Enabled for T1101-W unconditionally, even with WaistFit 3 and no darts.
          cmbSideWaistPoint.Enabled = True

          ' Armhole type follows the sleeve: sleeve style 0 gives 4, and any other gives 2. It is
          ' recalculated on every tree change, whatever node changed.
          Select Case udtStyle.SleeveStyle
            Case 0  'Sleeveless
              udtStyle.ArmholeType = 4
            Case Else
              udtStyle.ArmholeType = 2
          End Select

        Case "T1102-W"
          'Shell with ribbing collar, opt open front button
          cmbSideWaistPoint.Enabled = False
          ' For T1102-W the bust controls follow only the front dart count. cmbSideWaistPoint is
          ' forced off after the dart block may have enabled it.
          If udtStyle.NumFTorsoDarts = 0 Then
            cmbBustDepth.Enabled = False
            cmbBustPt.Enabled = False
          Else
            cmbBustDepth.Enabled = True
            cmbBustPt.Enabled = True
          End If

        Case "T1107-W"
          ' T1107-W, T1111-W and T1113-W only ever enable cmbSideWaistPoint, and only when
          ' WaistFit is not 3. With WaistFit 3 they leave whatever the dart block set.
          If udtStyle.WaistFit <> 3 Then cmbSideWaistPoint.Enabled = True

        Case "T1111-W"
          If (udtStyle.WaistFit <> 3) Then cmbSideWaistPoint.Enabled = True

        Case "T1113-W"
          If (udtStyle.WaistFit <> 3) Then cmbSideWaistPoint.Enabled = True

        Case "D1102-W"
          ' D1102-W enables cmbFlare again, so the second sweep check does not switch it off for
          ' this style; cmbFlareDepth still follows the sweep.
          cmbChestEase.Enabled = False
          cmbWaistEase.Enabled = False
          cmbFlare.Enabled = True
          cmbHipDepth.Enabled = False

        Case "D1103-W"
          ' ULength 3 allows the raise-waist control. Blousing is off for D1103-W in every case.
          Select Case udtStyle.ULength
            Case 3
              cmbBlousing.Enabled = False
              cmbRaiseWaist.Enabled = True

            Case Else
              cmbBlousing.Enabled = False
              cmbRaiseWaist.Enabled = False
          End Select

        Case "D1104-W"
          'Set Pullover Long Sleeve
          Select Case udtStyle.SleeveStyle
            ' D1104-W rewrites SleeveStyle itself: 0 becomes 1 with armhole 4, and any other value
            ' becomes 2 with armhole 1. This happens after the sleeve-length block above, which
            ' therefore judged the old sleeve style.
            Case 0      'no sleeve = short sleeve
              udtStyle.ArmholeType = 4
              udtStyle.SleeveStyle = 1
            Case Else
              udtStyle.ArmholeType = 1
              udtStyle.SleeveStyle = 2
          End Select

        Case "D1105-W"

        Case "D1106-W"
          ' D1106-W changes SleeveStyle only when it is 0; other sleeve styles keep their value
          ' and only get armhole 1. The length and hem controls are disabled for this style
          ' whatever the sleeve.
          Select Case udtStyle.SleeveStyle
            Case 0      'no sleeve = short sleeve
              udtStyle.ArmholeType = 4
              udtStyle.SleeveStyle = 1
            Case Else
              udtStyle.ArmholeType = 1
          End Select
          cmbSleeveLength.Enabled = False
          cmbSleeveHemCir.Enabled = False

        ' VB Select Case does not fall through, so J1101-W to J1104-W match these empty branches
        ' and change nothing. Only J1105-W reaches the neckline block below.
        Case "J1101-W"
        Case "J1102-W"
        Case "J1103-W"
        Case "J1104-W"
        Case "J1105-W"
          'V-Neck
          Select Case udtStyle.FNeckline
            ' Only front necklines 1 and 12 change the collar; any other value keeps the current
            ' CollarStyle.
            Case 1  'front no neckline
              udtStyle.CollarStyle = 0
              udtStyleText.CollarStyle = "No Collar"
            Case 12 'shawl collar
              udtStyle.CollarStyle = 27 'Shawl collar
              udtStyleText.CollarStyle = "Shawl"
          End Select

        Case "J1106-W"
      End Select

    Catch ex As Exception
      Dim strProcedureName As String = GetCurrentMethod.Name
      GeneralError(strProcedureName, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Sets group visibility and pant controls for the P style names. Only P1100-W leaves grpDarts
  ''' untouched, and an unknown style name changes nothing except possibly the stretch group.
  ''' </summary>
  Private Sub EnableWPantsControls()
    Try

      Select Case udtStyle.StyleName
        Case "P1100-W"
          ' Every listed style hides the yoke and hem groups. The branches differ in the pocket
          ' and dart groups and in which pocket, knee and hip controls they touch.
          grpYoke.Visible = False
          grpHemSettings.Visible = False
          grpPockets.Visible = False

        Case "P1101-W"
          grpYoke.Visible = False
          grpHemSettings.Visible = False
          grpPockets.Visible = False
          grpDarts.Visible = False

        Case "P1102-W"
          grpYoke.Visible = False
          grpHemSettings.Visible = False
          grpPockets.Visible = True
          grpDarts.Visible = False
          cmbUPocketHeight.Enabled = True

        Case "P1103-W"
          grpYoke.Visible = False
          grpHemSettings.Visible = False
          grpPockets.Visible = True
          grpDarts.Visible = True
          cmbPktBag.Enabled = True
          cmbPktOpen.Enabled = True
          cmbPktDepth.Enabled = True
          cmbPleatWidth.Enabled = True

        Case "P1104-W"
          grpYoke.Visible = False
          grpHemSettings.Visible = False
          grpPockets.Visible = True
          grpDarts.Visible = True

        Case "P1111-W"
          grpYoke.Visible = False
          grpHemSettings.Visible = False
          grpPockets.Visible = True
          grpDarts.Visible = True
          cmbHipShape.Enabled = False
          cmbKneeWidth.Enabled = False
          cmbKneeDepth.Enabled = False

        Case "P1105-W"
          ' P1105-W and P1109-W also disable chkWildCut, and P1105-W further locks both drop
          ' controls.
          chkWildCut.Enabled = False
          cmbCfDrop.Enabled = False
          cmbCbDrop.Enabled = False
          grpYoke.Visible = False
          grpHemSettings.Visible = False
          grpPockets.Visible = True
          grpDarts.Visible = False
          cmbPktBag.Enabled = True
          cmbPktOpen.Enabled = True
          cmbPktDepth.Enabled = True
          cmbUPocketWidth.Enabled = True
          cmbUPocketHeight.Enabled = True
        Case "P1106-W" 'Sized Yoke Tapered
          grpYoke.Visible = False
          grpHemSettings.Visible = False
          grpPockets.Visible = True
          grpDarts.Visible = True
          cmbPktBag.Enabled = True
          cmbPktOpen.Enabled = True
          cmbPktDepth.Enabled = True
        Case "P1107-W" 'Sized Yoke Flared
          grpYoke.Visible = False
          grpHemSettings.Visible = False
          grpPockets.Visible = True
          grpDarts.Visible = True

        Case "P1108-W"
          grpYoke.Visible = False
          grpHemSettings.Visible = False
          grpPockets.Visible = False
          grpDarts.Visible = False
          ' P1108-W disables the length and hem circumference controls along with the knee and hip
          ' ones, while P1109-W leaves cmbLength as it was.
          cmbLength.Enabled = False
          cmbHemCir.Enabled = False
          cmbKneeDepth.Enabled = False
          cmbKneeWidth.Enabled = False
          cmbKneeDepth.Enabled = False
          cmbHipShape.Enabled = False
          cmbHipDepth.Enabled = False
        Case "P1109-W"
          chkWildCut.Enabled = False
          grpYoke.Visible = False
          grpHemSettings.Visible = False
          grpPockets.Visible = False
          grpDarts.Visible = False
          cmbHemCir.Enabled = False
          cmbKneeDepth.Enabled = False
          cmbKneeWidth.Enabled = False
          cmbHipShape.Enabled = False
          chkWildCut.Enabled = False
          cmbHipDepth.Enabled = False

        Case "P1110-W"
          grpYoke.Visible = False
          grpHemSettings.Visible = False
          grpPockets.Visible = False
          grpDarts.Visible = False
          cmbPanelWidth.Enabled = True
        Case Else
      End Select

      ' A non-knit style hides grpStretch. A knit style leaves it as it was, because this method
      ' never sets it visible.
      If udtStyle.KnitStyle = False Then grpStretch.Visible = False

    Catch ex As Exception
      Dim strProcedureName As String = GetCurrentMethod.Name
      GeneralError(strProcedureName, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Reacts to a changed pants tree node. Style-specific work mostly runs only when sRootNode names
  ''' the node that style cares about, LWaist or LegCut, and ends by rebuilding the pant tree. The
  ''' pocket, leg-cut and waist-fit checks after the Select run on every call for every style.
  ''' </summary>
  Private Sub EnableWPantsStyleTreeOptions(ByVal sRootNode As String)
    Try

      Select Case udtStyle.StyleName
        Case "P1100-W"
          If sRootNode = "LWaist" Then
            ' LWaist 3 removes both waist-dart options and forces WaistFit 3. Every other value
            ' restores them with WaistFit 1, so WaistFit is overwritten whenever LWaist changes
            ' for P1100-W.
            If udtStyle.LWaist = 3 Then
              udtShowOptions.FWaistDarts = False
              udtShowOptions.BWaistDarts = False
              udtStyle.WaistFit = 3
              grpDarts.Visible = False
            Else
              udtShowOptions.FWaistDarts = True
              udtShowOptions.BWaistDarts = True
              udtStyle.WaistFit = 1
              grpDarts.Visible = True
            End If
            ' The rebuild comes after the flags and WaistFit are updated, and only for the LWaist
            ' node.
            modStyleTrees.SetPantStyleTree()
          End If

        Case "P1101-W"
          'Set Open Front Button No Closure
          If udtStyle.WaistFit = 3 Then
            ' P1101-W sets its closure on every tree change, whatever node changed: WaistFit 3
            ' gives code 0, and anything else gives code 4, each with matching text.
            udtStyle.LClosure = 0
            udtStyleText.LClosure = "No Closure"
          Else
            udtStyle.LClosure = 4
            udtStyleText.LClosure = "Back Zipper"
          End If
        ' These styles have no style-tree work of their own, but they still get the shared checks
        ' after the Select.
        Case "P1103-W", "P1106-W", "P1108-W", "P1109-W", "P1110-W"

        Case "P1107-W"
          If sRootNode = "LWaist" Then
            ' For P1107-W, LWaist 4 removes only the back waist darts; the front dart controls are
            ' not touched here.
            If udtStyle.LWaist = 4 Then
              udtShowOptions.BWaistDarts = False
              cmbBDartPosition.Enabled = False
              cmbBLDartLength.Enabled = False
            Else
              udtShowOptions.BWaistDarts = True
              cmbBDartPosition.Enabled = True
              cmbBLDartLength.Enabled = True
            End If
            modStyleTrees.SetPantStyleTree()
          End If

        Case "P1104-W", "P1111-W"
          'Pants
          If sRootNode = "LegCut" Then
            ' A Flared leg hides the pant-length option and, when PantLenOption is below 4, forces
            ' it to 5 with the text Pant. So 2 becomes 5, while 4 or 6 are kept. Any other leg cut
            ' shows the option again without changing its value.
            Select Case udtStyleText.LegCut
              Case "Flared"
                udtShowOptions.PantLenOption = False
                If udtStyle.PantLenOption < 4 Then
                  udtStyleText.PantLenOption = "Pant"
                  udtStyle.PantLenOption = 5
                End If
              Case Else
                udtShowOptions.PantLenOption = True
            End Select
            ' GetPantLength runs first, and cmbLength then shows PantsFinLength × dUnits rounded
            ' with CInt. For example, 40 with dUnits 2.5 shows 100.
            modGarmentLengths.GetPantLength()
            cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
            modStyleTrees.SetPantStyleTree()
          End If
          'set waist darts
          If sRootNode = "LWaist" Then

            ' Waist-dart options follow LWaist: 1 or 2 keeps both, 3 removes both and sets
            ' WaistFit 3, 4 keeps only the front ones, and 7 keeps only the back ones. Any other
            ' value changes no flag, but the tree is still rebuilt. Case 3 hides the dart group
            ' without touching the dart controls' Enabled state.
            Select Case udtStyle.LWaist
              Case 1, 2  ' Front & Back
                udtShowOptions.FWaistDarts = True
                udtShowOptions.BWaistDarts = True
                udtStyle.WaistFit = 1
                cmbFDartPosition.Enabled = True
                cmbFLDartLength.Enabled = True
                cmbBDartPosition.Enabled = True
                cmbBLDartLength.Enabled = True
                grpDarts.Visible = True
              Case 3
                udtShowOptions.FWaistDarts = False
                udtShowOptions.BWaistDarts = False
                udtStyle.WaistFit = 3
                grpDarts.Visible = False
              Case 4
                udtShowOptions.FWaistDarts = True
                udtShowOptions.BWaistDarts = False
                cmbBDartPosition.Enabled = False
                cmbBLDartLength.Enabled = False
                cmbFDartPosition.Enabled = True
                cmbFLDartLength.Enabled = True
                udtStyle.WaistFit = 1
                grpDarts.Visible = True
              Case 7
                udtShowOptions.FWaistDarts = False
                udtShowOptions.BWaistDarts = True
                cmbFDartPosition.Enabled = False
                cmbFLDartLength.Enabled = False
                cmbBDartPosition.Enabled = True
                cmbBLDartLength.Enabled = True
                udtStyle.WaistFit = 1
                grpDarts.Visible = True
            End Select
            modStyleTrees.SetPantStyleTree()
          End If

        ' P1105-W repeats the leg-cut handling but has no LWaist branch.
        Case "P1105-W"
          'Pants Tapered
          If sRootNode = "LegCut" Then
            Select Case udtStyleText.LegCut
              Case "Flared"
                udtShowOptions.PantLenOption = False
                If udtStyle.PantLenOption < 4 Then
                  udtStyleText.PantLenOption = "Pant"
                  udtStyle.PantLenOption = 5
                End If
              Case Else
                udtShowOptions.PantLenOption = True
            End Select
            modGarmentLengths.GetPantLength()
            cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
            modStyleTrees.SetPantStyleTree()
          End If

      End Select

      ' The pocket size controls follow the upper pocket text for every pant style. P1102-W keeps
      ' the width off even with a pocket.
      If udtStyleText.UPocket = "No Pocket" Then
        cmbUPocketHeight.Enabled = False
        cmbUPocketWidth.Enabled = False
      Else
        cmbUPocketHeight.Enabled = True
        Select Case udtStyle.StyleName
          Case "P1102-W"
            cmbUPocketWidth.Enabled = False
          Case Else
            cmbUPocketWidth.Enabled = True
        End Select
      End If

      'Pocket
      If udtStyleText.UPocket = "No Pocket" Then
        ' Pocket bag, opening and depth are keyed on udtStyleText.UPocket here, whereas the skirt
        ' handler keys them on LPocket.
        cmbPktBag.Enabled = False
        cmbPktOpen.Enabled = False
        cmbPktDepth.Enabled = False
      Else
        cmbPktBag.Enabled = True
        cmbPktOpen.Enabled = True
        cmbPktDepth.Enabled = True
      End If
      'pant length option
      Select Case udtStyleText.LegCut
        ' The leg-cut text decides the shape controls. Flared enables flare and disables hem
        ' circumference. Tapered does the reverse and enables the hip controls. Straight disables
        ' all four. Any other text gets the same settings as Tapered.
        Case "Flared"
          cmbFlare.Enabled = True
          cmbHemCir.Enabled = False
          cmbHipDepth.Enabled = True
          cmbHipShape.Enabled = True
        Case "Tapered"
          cmbHipDepth.Enabled = True
          cmbHipShape.Enabled = True
          cmbFlare.Enabled = False
          cmbHemCir.Enabled = True
        Case "Straight"
          cmbHipDepth.Enabled = False
          cmbHipShape.Enabled = False
          cmbFlare.Enabled = False
          cmbHemCir.Enabled = False
        Case Else
          cmbHipDepth.Enabled = True
          cmbHipShape.Enabled = True
          cmbFlare.Enabled = False
          cmbHemCir.Enabled = True
      End Select

      ' Runs last, so a WaistFit value set above by an LWaist change is already in force when
      ' these two controls are set.
      If udtStyle.WaistFit = 3 Then
        cmbWaistEase.Enabled = False
        cmbLowWaist.Enabled = False
      Else
        cmbWaistEase.Enabled = True
        cmbLowWaist.Enabled = True
      End If

    Catch ex As Exception
      Dim strProcedureName As String = GetCurrentMethod.Name
      GeneralError(strProcedureName, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Per-style control setup for the S skirt style names. S1100-W, S1103-W and S1104-W have only
  ''' comments in their branches and change nothing. The method never shows grpDarts or grpPockets,
  ''' so a group hidden for one style stays hidden unless another method shows it.
  ''' </summary>
  Private Sub EnableWSkirtControls()
    Try

      'enable options that our style needs
      Select Case udtStyle.StyleName
        Case "S1100-W"
          'Short & Long Pleated, Box Pleated short, Long
        Case "S1101-W"
          'Short & Long Straight
          grpDarts.Visible = False
          grpStretch.Visible = True
        Case "S1102-W"
          'Bias Cut
          cmbFlare.Enabled = False
        Case "S1103-W"
          'short & Long Flared
        Case "S1104-W"
          'Short & Long Gathered Waistband
        Case "S1105-W"
          'Slash Waist
          grpDarts.Visible = False
          grpStretch.Visible = True
          cmbLowWaist.Enabled = False
          cmbWaistEase.Enabled = False
        Case "S1106-W"
          'Short & Long Front Yoke
          grpDarts.Visible = False
          grpStretch.Visible = True
          grpPockets.Visible = False
          ' Besides the groups, S1106-W disables the side-seam, drop and extension controls while
          ' enabling flare.
          cmbSsMove.Enabled = False
          cmbCfDrop.Enabled = False
          cmbCbDrop.Enabled = False
          cmbSsDrop.Enabled = False
          cmbLowWaist.Enabled = False
          cmbHipDepth.Enabled = False
          cmbFlare.Enabled = True
          cmbCfExtension.Enabled = False
          cmbCbExtension.Enabled = False
        Case "S1107-W"
          'Flared w/Side Panels
          grpPockets.Visible = False
        Case "S1108-W"
          'S1108-W Flared Hampsire Prints
          grpDarts.Visible = False
          grpPockets.Visible = False
          grpStretch.Visible = True
          cmbFlare.Enabled = True
        Case "S1109-W"
          'Flared w/Side Panels
          grpPockets.Visible = False
        Case "S1110-W"
          'Pencil Skirt 
          grpDarts.Visible = False
          cmbWaistEase.Enabled = False
          cmbHipEase.Enabled = False
          cmbSsMove.Enabled = False
          cmbCfDrop.Enabled = False
          cmbCbDrop.Enabled = False
          cmbSsDrop.Enabled = False
          cmbLowWaist.Enabled = False
          cmbHipDepth.Enabled = False
          ' S1110-W is the only style here that enables cmbSkirtGathers.
          cmbSkirtGathers.Enabled = True
      End Select

    Catch ex As Exception
      Dim strProcedureName As String = GetCurrentMethod.Name
      GeneralError(strProcedureName, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Reacts to a changed skirt tree node. The style branch may update dart flags, kick pleat, dart
  ''' type and closure in the shared records. The closure, flare, pocket and waist-fit checks that
  ''' follow read those updated values, so they must stay after the Select.
  ''' </summary>
  Private Sub EnableWSkirtStyleTreeOptions(ByVal sRootNode As String)
    Try

      'enable options that our style needs
      Select Case udtStyle.StyleName
        Case "S1100-W"
          'Long or Short Pleated or Box Pleated
          If sRootNode = "LWaist" Then
            ' The back-dart flag changes only when it disagrees with LWaist, and only then is the
            ' skirt tree rebuilt. LWaist 4 with the flag True switches it off, any other LWaist
            ' with the flag False switches it on, and a matching state does nothing.
            If udtStyle.LWaist = 4 And udtShowOptions.BWaistDarts = True Then
              udtShowOptions.BWaistDarts = False
              cmbBDartPosition.Enabled = False
              cmbBLDartLength.Enabled = False
              modStyleTrees.SetSkirtStyleTree()
            ElseIf udtStyle.LWaist <> 4 And udtShowOptions.BWaistDarts = False Then
              udtShowOptions.BWaistDarts = True
              cmbBDartPosition.Enabled = True
              cmbBLDartLength.Enabled = True
              modStyleTrees.SetSkirtStyleTree()
            End If
          End If

          If sRootNode = "HemlineSweep" Then
            ' A flared sweep hides both waist-dart options and the dart group. Any other sweep
            ' shows them again, keeping back darts off when LWaist is 4. The tree is rebuilt on
            ' every HemlineSweep change.
            If udtStyle.HemlineSweep = 2 Then 'Flared
              udtShowOptions.FWaistDarts = False
              udtShowOptions.BWaistDarts = False
              grpDarts.Visible = False
            Else    'Straight = 0
              If udtStyle.LWaist <> 4 Then udtShowOptions.BWaistDarts = True
              udtShowOptions.FWaistDarts = True
              grpDarts.Visible = True
            End If
            modStyleTrees.SetSkirtStyleTree()
          End If

          ' Kick pleat is reset on every S1100-W call, whatever node changed: it is off for sweep
          ' 2 and on for any other sweep.
          Select Case udtStyle.HemlineSweep
            Case 2  'Flare
              udtStyle.BKickPleat = False
            Case Else '0 'Straight
              udtStyle.BKickPleat = True
          End Select

        Case "S1101-W"
          ' S1101-W, S1105-W and S1106-W set the lower closure from WaistFit on each call: 3 gives
          ' code 0, and anything else gives code 5, each with matching text.
          If udtStyle.WaistFit = 3 Then
            udtStyle.LClosure = 0
            udtStyleText.LClosure = "No Closure"
          Else
            udtStyle.LClosure = 5
            udtStyleText.LClosure = "Side Zipper"
          End If

          'Bias Cut Skirt
        Case "S1102-W"

        Case "S1103-W"
          'short & long Flare Skirt
        Case "S1104-W"
          ' S1104-W and S1105-W force the dart type to 4 before the flare check below. That is
          ' what makes cmbFlareDepth visible for them when the skirt is flared.
          udtStyle.LDarts = 4
          udtStyleText.LDarts = "Gored"
          Select Case udtStyle.HemlineSweep
            Case 2  'Flare
              udtStyle.BKickPleat = False
            Case Else '0 'Straight
              udtStyle.BKickPleat = True
          End Select
        Case "S1105-W"
          udtStyle.LDarts = 4
          udtStyleText.LDarts = "Gored"
          If udtStyle.WaistFit = 3 Then
            udtStyle.LClosure = 0
            udtStyleText.LClosure = "No Closure"
          Else
            udtStyle.LClosure = 5
            udtStyleText.LClosure = "Side Zipper"
          End If

        Case "S1106-W" 'Sized Yoke
          If udtStyle.WaistFit = 3 Then
            udtStyle.LClosure = 0
            udtStyleText.LClosure = "No Closure"
          Else
            udtStyle.LClosure = 5
            udtStyleText.LClosure = "Side Zipper"
          End If

        Case "S1107-W" 'Flared w/ Side Panels 


        Case "S1108-W" ' Hampshire Pleated

        Case "S1109-W"
        Case "S1110-W"
      End Select

      'set cft
      Select Case udtStyle.LClosure
        ' Only lower closure 1 enables the button. The closures set above, 0 and 5, both disable
        ' it.
        Case 1    'press button, center button = 1, 6 for knit, 8 for wovens
          cmbButton.Enabled = True
        Case Else
          cmbButton.Enabled = False
      End Select

      Select Case udtStyle.HemlineSweep
        ' With sweep 2, an unset HemFlare of 0 becomes 3. cmbFlareDepth is shown only when LDarts
        ' is 4 and is never hidden in this branch, so for other dart types it keeps its previous
        ' visibility. A non-flared sweep always hides it.
        Case 2  'Flare
          cmbFlare.Enabled = True
          If udtSetting.HemFlare = 0 Then udtSetting.HemFlare = 3 '15mm
          'set long or short pleats
          If udtStyle.LDarts = 4 Then 'Gored
            cmbFlareDepth.Visible = True
          End If
        Case Else
          cmbFlare.Enabled = False
          cmbFlareDepth.Visible = False
      End Select

      ' The upper pocket text drives the size controls, and the lower pocket text drives the bag,
      ' opening and depth controls.
      If (udtStyleText.UPocket <> "No Pocket") Then
        cmbUPocketHeight.Enabled = True
        cmbUPocketWidth.Enabled = True
      Else
        cmbUPocketHeight.Enabled = False
        cmbUPocketWidth.Enabled = False
      End If

      If udtStyleText.LPocket <> "No Pocket" Then
        cmbPktBag.Enabled = True
        cmbPktOpen.Enabled = True
        cmbPktDepth.Enabled = True
      Else
        cmbPktBag.Enabled = False
        cmbPktOpen.Enabled = False
        cmbPktDepth.Enabled = False
      End If

      ' WaistFit 3 disables waist ease, low waist and hip depth. Any other fit enables all three,
      ' which undoes the disables EnableWSkirtControls applies to these controls for S1105-W,
      ' S1106-W and S1110-W.
      If udtStyle.WaistFit = 3 Then
        cmbWaistEase.Enabled = False
        cmbLowWaist.Enabled = False
        cmbHipDepth.Enabled = False
      Else
        cmbWaistEase.Enabled = True
        cmbLowWaist.Enabled = True
        cmbHipDepth.Enabled = True
      End If

    Catch ex As Exception
      Dim strProcedureName As String = GetCurrentMethod.Name
      GeneralError(strProcedureName, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Sets up the controls for the W swimwear style names. bEnabled is never assigned, so it holds
  ''' the Boolean default False, and every assignment from it disables that control.
  ''' </summary>
  Private Sub EnableWSwimwearControls()
    Dim bEnabled As Boolean
    Try

      Select Case udtStyle.StyleName
        Case "W1100-W"
          cmbLength.Enabled = False
          cmbFlare.Enabled = False
          cmbCfExtension.Enabled = False
          cmbCbExtension.Enabled = False
          cmbPantyStretch.Enabled = False
          cmbRaiseWaist.Enabled = bEnabled
          cmbHipDepth.Enabled = bEnabled
          cmbStrapWidth.Enabled = bEnabled
        Case "W1101-W"
          ' W1101-W enables cmbRaiseWaist outright, while the other two styles disable it through
          ' bEnabled.
          cmbRaiseWaist.Enabled = True
          EnableNeckShape()
          cmbHipDepth.Enabled = bEnabled
          cmbStrapWidth.Enabled = bEnabled
        Case "W1102-W"
          cmbShoulderHeight.Enabled = False
          cmbShoulderLength.Enabled = False
          cmbShoulderPoint.Enabled = False
          cmbLength.Enabled = False
          cmbFlare.Enabled = False
          cmbCfExtension.Enabled = False
          cmbCbExtension.Enabled = False
          cmbFNeckDepth.Enabled = False
          cmbBNeckDepth.Enabled = False
          cmbNeckPoint.Enabled = False
          cmbNeckWidth.Enabled = False
          ' W1102-W calls both EnableNeckShape and EnableArmShape(False), while W1101-W calls only
          ' EnableNeckShape.
          EnableNeckShape()
          EnableArmShape(False)
          chkCrotchPanel.Enabled = bEnabled
          cmbCfLength.Enabled = bEnabled
          cmbArmhole.Enabled = bEnabled
          cmbRaiseWaist.Enabled = bEnabled
          cmbHipDepth.Enabled = bEnabled
      End Select

    Catch ex As Exception
      Dim strProcedureName As String = GetCurrentMethod.Name
      GeneralError(strProcedureName, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Runs on every swimwear tree change because it receives no root node. Both extension controls
  ''' are disabled first, and only W1101-W with LStyle Classic turns them back on. An LStyle other
  ''' than the four listed leaves length and hip depth as they were.
  ''' </summary>
  Private Sub EnableWSwimwearStyleTreeOptions()
    Try

      'disable these options for all styles
      cmbCfExtension.Enabled = False
      cmbCbExtension.Enabled = False

      Select Case udtStyle.StyleName
        Case "W1101-W"
          Select Case udtStyleText.LStyle
            Case "Midriff"
              cmbLength.Enabled = False
              cmbHipDepth.Enabled = False
            Case "Classic"
              cmbLength.Enabled = True
              cmbHipDepth.Enabled = True
              cmbCfExtension.Enabled = True
              cmbCbExtension.Enabled = True
            Case "Gathered"
              cmbLength.Enabled = True
              cmbHipDepth.Enabled = False
            Case "Slash Waist"
              cmbLength.Enabled = True
              cmbHipDepth.Enabled = False
          End Select
      End Select

    Catch ex As Exception
      Dim strProcedureName As String = GetCurrentMethod.Name
      GeneralError(strProcedureName, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Only enables controls for the Y accessory style names and never disables any, so a control
  ''' enabled for an earlier style stays enabled. Y1103-A uses cmbLength where the others use
  ''' cmbHeight. Y1107-A, Y1110-A, Y1111-A and Y1112-A use cmbCircum instead of cmbWidth, and an
  ''' unknown style name changes nothing.
  ''' </summary>
  Private Sub EnableAccessoriesControls()
    Try

      Select Case udtStyle.StyleName
        Case "Y1100-A" 'Rectangular
          ' Y1100-A, Y1104-A, Y1105-A and Y1106-A enable the same five controls, including both
          ' strap controls.
          cmbHeight.Enabled = True
          cmbWidth.Enabled = True
          cmbDepth.Enabled = True
          cmbStrapLength.Enabled = True
          cmbStrapWidth.Enabled = True
        Case "Y1101-A"
          cmbHeight.Enabled = True
          cmbWidth.Enabled = True
          ' Y1101-A, Y1102-A and Y1108-A enable the same four controls, leaving out depth.
          cmbStrapLength.Enabled = True
          cmbStrapWidth.Enabled = True
        Case "Y1102-A"  'Laptop
          cmbHeight.Enabled = True
          cmbWidth.Enabled = True
          cmbStrapLength.Enabled = True
          cmbStrapWidth.Enabled = True
        Case "Y1103-A"  'Cylindric
          cmbLength.Enabled = True
          cmbWidth.Enabled = True
        Case "Y1104-A"
          cmbHeight.Enabled = True
          cmbWidth.Enabled = True
          cmbDepth.Enabled = True
          cmbStrapLength.Enabled = True
          cmbStrapWidth.Enabled = True
        Case "Y1105-A" 'Tote
          cmbHeight.Enabled = True
          cmbWidth.Enabled = True
          cmbDepth.Enabled = True
          cmbStrapLength.Enabled = True
          cmbStrapWidth.Enabled = True
        Case "Y1106-A"
          cmbHeight.Enabled = True
          cmbWidth.Enabled = True
          cmbDepth.Enabled = True
          cmbStrapLength.Enabled = True
          cmbStrapWidth.Enabled = True
        Case "Y1107-A"
          cmbHeight.Enabled = True
          cmbCircum.Enabled = True
        Case "Y1108-A"
          cmbHeight.Enabled = True
          cmbWidth.Enabled = True
          cmbStrapLength.Enabled = True
          cmbStrapWidth.Enabled = True
        Case "Y1109-A"
          cmbHeight.Enabled = True
          cmbWidth.Enabled = True
        Case "Y1110-A"
          cmbHeight.Enabled = True
          cmbCircum.Enabled = True
          cmbDepth.Enabled = True
        Case "Y1111-A"
          cmbDepth.Enabled = True
          cmbCircum.Enabled = True
          cmbHeight.Enabled = True
        Case "Y1112-A"
          cmbHeight.Enabled = True
          cmbCircum.Enabled = True
        Case "Y1113-A"
          cmbHeight.Enabled = True
          cmbWidth.Enabled = True
          cmbDepth.Enabled = True
        Case "Y1114-A"
          cmbHeight.Enabled = True
          cmbWidth.Enabled = True
          cmbDepth.Enabled = True
      End Select

    Catch ex As Exception
      Dim strProcedureName As String = GetCurrentMethod.Name
      GeneralError(strProcedureName, ex)
    End Try
  End Sub

End Module
