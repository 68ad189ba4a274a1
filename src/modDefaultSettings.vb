''' <summary>
''' Resets the shared pattern records to factory values before drafting. LoadFactoryDefaultSettings
''' fills udtDefault and udtSetting from fixed numbers, body type, garment type and the udtMeas
''' measurements, then calls LoadShellDefaultSettings. LoadShellDefaultSettings copies many
''' udtDefault values into udtShell, so it has to run after those defaults are written.
''' LoadFactorySettings sets style-level widths, stretch factors and collar values, runs the
''' garment-part loaders and length routines, then picks seam and hem allowances. It reads
''' udtSetting.HipDepth as it stands, so it relies on LoadFactoryDefaultSettings having set that
''' value first.
''' </summary>
Module modDefaultSettings

    ''' <summary>
    ''' The order of steps matters here: defaults are written first, then udtSetting fields are
    ''' copied from them, and the shell is loaded last from both.
    ''' </summary>
    Friend Sub LoadFactoryDefaultSettings()

        'Change DartLength for Factory Defaults.

        If udtGlobal.BodyType = 1 Then ' Standard Sizes
            ' Both branches assign 1, so body type does not change the upper dart lengths.
            udtDefault.UFDartLength = 1
            udtDefault.UBDartLength = 1
        Else ' Not Standard Size - BodyTypes 2 thru 16
            udtDefault.UFDartLength = 1
            udtDefault.UBDartLength = 1
        End If

        ' The extensions are copied from whatever udtDefault already holds; this routine never
        ' resets them.
        udtSetting.CfExtension = udtDefault.CfExtension
        udtSetting.CbExtension = udtDefault.CbExtension
        ' VB's / operator always does floating division, so 1 / 2 stores 0.5, not 0.
        udtSetting.DartWidth = 1 / 2

        udtDefault.DartWidth = 1 / 2

        gdCapDiff = 0
        gdSleeveOverarmLength = 0
        gdCbIndent = 0

        gdShirtTailExt = 2
        udtSetting.StretchReduction = 1
        udtSetting.FacingWidth = 2
        udtSetting.HemWidth = 2

        udtDefault.CfLength = 0
        udtDefault.SideArmPoint = 0
        udtDefault.SideWaistPoint = 0
        udtDefault.SideHipPoint = 0
        udtDefault.ArmDrop = 0
        udtDefault.ShoulderPoint = 0
        udtDefault.ShoulderHeight = 0
        udtDefault.ShoulderLength = 0
        udtDefault.NeckPoint = 0
        udtDefault.NeckWidth = 1 / 4
        udtDefault.LFDartLength = 3
        udtDefault.LBDartLength = 6
        udtDefault.BShoulderDartLength = 3
        udtDefault.DartOverride = 0
        udtDefault.FDartPosition = 3
        udtDefault.BDartPosition = 3

        ' Body type 1 gets 2.5 chest and hip ease with a wrist hem of 10. Type 2 gets 2 ease on
        ' all three with a hem of 5. Every other type gets a waist ease of 1 and a hem of 8.
        Select Case udtGlobal.BodyType
            Case 1 ' Standard Sizes
                udtDefault.FTorsoDartPos = 3
                udtDefault.BTorsoDartPos = 3
                udtDefault.SleeveWristHem = 10
                udtDefault.ChestEase = 5 / 2
                udtDefault.WaistEase = 2
                udtDefault.HipEase = 5 / 2
            Case 2
                udtDefault.FTorsoDartPos = 2
                udtDefault.BTorsoDartPos = 2
                udtDefault.SleeveWristHem = 5
                udtDefault.ChestEase = 2
                udtDefault.WaistEase = 2
                udtDefault.HipEase = 2
            Case Else
                udtDefault.FTorsoDartPos = 3
                udtDefault.BTorsoDartPos = 3
                udtDefault.SleeveWristHem = 8
                udtDefault.ChestEase = 5 / 2
                udtDefault.WaistEase = 1
                udtDefault.HipEase = 5 / 2
        End Select


        ' There is no lower bound here, e.g. gdShWrist 23 gives 17, and any value under 6 gives a
        ' negative sleeve length.
        udtDefault.SleeveWristLen = gdShWrist - 6
        udtDefault.FChestLevel = 0
        udtDefault.FChestWidth = 0
        udtDefault.BChestLevel = 0
        udtDefault.BChestWidth = 0
        udtDefault.FCrotchHeight = 0
        udtDefault.BCrotchHeight = 0
        udtDefault.FCrotchWidth = 0
        udtDefault.BCrotchWidth = 0
        udtDefault.SSMove = 0
        udtDefault.CfDrop = 0
        udtDefault.CbDrop = 0
        udtDefault.SsDrop = 0
        udtDefault.FCrotchExt = 0
        udtDefault.BCrotchExt = 0
        udtDefault.WildCut = False
        udtDefault.LowWaist = udtMeas.WaistCir
        udtDefault.HipDepth = 8
        ' Knee depth is half the side seam plus 3, e.g. gdSideseam 40 gives 23; the pant knee uses
        ' the same formula.
        udtDefault.KneeDepth = gdSideseam / 2 + 3
        udtDefault.PantKneeDepth = gdSideseam / 2 + 3

        udtDefault.BraCupShape = 4

        ' Each bust value is computed only when it is still zero, so a value set by an earlier
        ' call survives, while a value left at 0 is always recomputed. For example, Cb 16 gives
        ' 9.6 before RoundQtr.
        If udtDefault.BustDepth = 0 Then udtDefault.BustDepth = RoundQtr(udtMeas.Cb * 3 / 5)
        If udtDefault.BustApex = 0 Then udtDefault.BustApex = RoundQtr(udtMeas.FWidth / 4)
        If udtDefault.BraBustDepth = 0 Then udtDefault.BraBustDepth = RoundQtr(udtMeas.Cb * 3 / 5)
        ' Example: ChestCir 36 and UnderBust 32 give 36 + 1 + 4/8 = 37.5.
        If udtDefault.BraBustCir = 0 Then udtDefault.BraBustCir = udtMeas.ChestCir + 1 + (udtMeas.ChestCir - udtMeas.UnderBust) / 8
        ' This depends on BustApex having been filled two lines above.
        If udtDefault.BraBustPt = 0 Then udtDefault.BraBustPt = udtDefault.BustApex + 1 / 4

        ' With a 4-unit chest-to-underbust difference, mound is 11, curve is 15 and radius is 3.5
        ' + 0.5 = 4.
        If udtDefault.BustMound = 0 Then udtDefault.BustMound = 10 + (udtMeas.ChestCir - udtMeas.UnderBust) / 4
        If udtDefault.BustCurve = 0 Then udtDefault.BustCurve = 14 + (udtMeas.ChestCir - udtMeas.UnderBust) / 4
        If udtDefault.BustRadius = 0 Then udtDefault.BustRadius = 3.5 + (udtMeas.ChestCir - udtMeas.UnderBust) / 8

        udtSetting.CfLength = 0
        udtSetting.SideArmPoint = 0
        udtSetting.SideWaistPoint = 0
        udtSetting.SideHipPoint = 0
        udtSetting.ArmDropSetting = 0
        udtSetting.ShoulderHeight = 0
        udtSetting.ShoulderPoint = 0
        udtSetting.ShoulderLength = 0
        udtSetting.FShoulderPoint = 0
        udtSetting.BShoulderPoint = 0
        udtSetting.NeckPoint = 0
        ' The dart settings mirror the udtDefault values assigned above, so these copies must stay
        ' after those assignments.
        udtSetting.LFDartLength = udtDefault.LFDartLength
        udtSetting.LBDartLength = udtDefault.LBDartLength
        udtSetting.UFDartLength = udtDefault.UFDartLength
        udtSetting.UBDartLength = udtDefault.UBDartLength
        udtSetting.BShoulderDartLength = udtDefault.BShoulderDartLength
        udtSetting.DartOverride = udtDefault.DartOverride
        udtSetting.FDartPosition = udtDefault.FDartPosition
        udtSetting.BDartPosition = udtDefault.BDartPosition
        udtSetting.FTorsoDartPosition = udtDefault.FTorsoDartPos
        udtSetting.BTorsoDartPosition = udtDefault.BTorsoDartPos
        udtSetting.FChestLevel = 0
        udtSetting.FChestWidth = 0
        udtSetting.BChestLevel = 0
        udtSetting.BChestWidth = 0
        udtSetting.FMidNeckWidth = 0
        udtSetting.FNeckHeight = 0
        udtSetting.BMidNeckWidth = 0
        udtSetting.BNeckHeight = 0
        udtSetting.FCrotchHeight = 0
        udtSetting.BCrotchHeight = 0
        udtSetting.FCrotchWidth = 0
        udtSetting.BCrotchWidth = 0
        udtSetting.SSMove = 0
        udtSetting.FCrotchExt = 0
        udtSetting.BCrotchExt = 0
        udtSetting.LowWaist = udtMeas.WaistCir
        udtSetting.HipShape = 0

        ' Body type 2 takes half of gdCrotchDepth, while udtDefault.HipDepth stays 8 for every
        ' type. The shell's HipDepth and FinLength can therefore differ for type 2.
        Select Case udtGlobal.BodyType
            Case 2
                udtSetting.HipDepth = gdCrotchDepth / 2
            Case Else
                udtSetting.HipDepth = 8
        End Select
        udtSetting.KneeDepth = udtDefault.KneeDepth
        ' This keeps the style's cup shape equal to the default of 4 set earlier.
        udtStyle.BraCupShape = 4

        ' These use the same formulas as BustDepth, BustApex and the udtDefault bra values. The
        ' zero checks are on udtSetting, so the two records fill independently.
        If udtSetting.DartPtVert = 0 Then udtSetting.DartPtVert = RoundQtr(udtMeas.Cb * 3 / 5)
        If udtSetting.DartPtHorz = 0 Then udtSetting.DartPtHorz = RoundQtr(udtMeas.FWidth / 4)
        If udtSetting.BraBustDepth = 0 Then udtSetting.BraBustDepth = RoundQtr(udtMeas.Cb * 3 / 5)
        If udtSetting.BraBustCir = 0 Then udtSetting.BraBustCir = udtMeas.ChestCir + 1 + (udtMeas.ChestCir - udtMeas.UnderBust) / 8
        ' BraBustPt here is based on DartPtHorz, which is filled just above.
        If udtSetting.BraBustPt = 0 Then udtSetting.BraBustPt = udtSetting.DartPtHorz + 1 / 4

        If udtSetting.BustMound = 0 Then udtSetting.BustMound = 10 + (udtMeas.ChestCir - udtMeas.UnderBust) / 4
        If udtSetting.BustCurve = 0 Then udtSetting.BustCurve = 14 + (udtMeas.ChestCir - udtMeas.UnderBust) / 4
        If udtSetting.BustRadius = 0 Then udtSetting.BustRadius = 3.5 + (udtMeas.ChestCir - udtMeas.UnderBust) / 8

        ' Garment types 2, 4 and 11 finish at hip depth and all others at knee depth. Both depths
        ' are set above, so this selection must come after them.
        Select Case giGarmentType
            Case 2, 4, 11
                udtDefault.FinLength = udtSetting.HipDepth
            Case Else
                udtDefault.FinLength = udtSetting.KneeDepth
        End Select

        udtSetting.FinLength = udtDefault.FinLength
        gdADepth = 2
        gdADiameter = 4
        gdAHeight = 3
        gdAWidth = 5
        gdAroundHead = 10
        gdALength = 20
        ' This runs last because the shell reads the udtDefault values and udtSetting.HipDepth
        ' written above.
        LoadShellDefaultSettings()
    End Sub

    ''' <summary>
    ''' This routine does not call LoadFactoryDefaultSettings itself, so values such as HipDepth
    ''' come from whatever was loaded before.
    ''' </summary>
    Friend Sub LoadFactorySettings()
        udtSetting.FacingWidth = 2
        udtSetting.StretchReduction = 1
        ' Each stretch reduction is reset to 1 immediately before its Get routine runs.
        GetStretchReduction()
        udtSetting.PantyStretchReduction = 1
        GetPantyStretchReduction()
        udtSetting.BraStretchReduction0 = 1
        udtSetting.BraStretchReduction1 = 1
        udtSetting.BraStretchReduction2 = 1
        udtSetting.BraStretchReduction3 = 1
        udtSetting.BraStretchReduction4 = 1
        GetBraStretchReduction()
        ' All stretch labels are reset to "No Stretch", matching the factor of 1 assigned above.
        udtStyleText.BraStretch0 = "No Stretch"
        udtStyleText.BraStretch1 = "No Stretch"
        udtStyleText.BraStretch2 = "No Stretch"
        udtStyleText.BraStretch3 = "No Stretch"
        udtStyleText.BraStretch4 = "No Stretch"
        udtStyleText.StretchFactor = "No Stretch"
        udtStyleText.PantyStretch = "No Stretch"
        udtSetting.CfWaistDepth = 3
        udtSetting.CbWaistDepth = 3
        udtSetting.ShoulderDartPos = 0
        udtSetting.ShoulderPad = 0
        udtSetting.FYokeDepth = 3
        udtSetting.BYokeDepth = 3
        udtSetting.ElasticWidth = 1
        udtSetting.PleatWidth = 2
        udtSetting.SkirtGathers = 5 / 2
        udtSetting.PantPanelWidth = 5
        udtSetting.SleeveGathers = 5 / 2
        udtSetting.WaistbandWidth = 3 / 2
        udtSetting.SleevePleatWidth = 1
        udtSetting.BeltWidth = 1
        udtSetting.GodetHeight = 5
        udtSetting.RuffleWidth = 2
        udtSetting.RuffleGathers = 5 / 2
        udtSetting.PointDepth = 2
        udtSetting.SleeveCuffLength = 8
        udtSetting.SleeveCuffWidth = 2
        udtSetting.KickPleatHeight = 7
        udtSetting.FrontHemDepth = 3
        udtSetting.PantCuffWidth = 1
        ' The skirt yoke takes the current HipDepth, which is 8 or half the crotch depth depending
        ' on body type.
        udtSetting.SkirtYokeDepth = udtSetting.HipDepth
        udtSetting.CollarBandWidth = 1

        ' Only CollarWidth keeps an existing nonzero value; every other collar and lapel field is
        ' overwritten.
        If udtSetting.CollarWidth = 0 Then udtSetting.CollarWidth = 2
        udtSetting.CollarSpread = 2
        udtSetting.CollarPoint = 2
        udtSetting.NotchAngle = 80
        udtSetting.NotchWidth = 2
        udtSetting.NotchDepth = 2
        udtSetting.LapelAngle = 10
        udtSetting.LapelWidth = 2
        udtSetting.NotchPoint = 2
        udtSetting.PeakDepth = 1
        ' The part loaders run before the length routines, and the seam choice below comes after
        ' both.
        LoadPantFactoryDefaultSettings()
        LoadSleeveFactoryDefaultSettings()
        LoadSheathFactoryDefaultSettings()
        LoadSkirtFactoryDefaultSettings()

        ' Garment type 8 gets a skirt length; every other type gets a sheath length.
        Select Case giGarmentType
            Case 8
                GetSkirtLength()
            Case Else
                GetSheathLength()
        End Select

        GetPantLength()
        GetSleeveLength()

        ' Type 9 uses a 1/4 seam with narrow hems. Type 11 uses a 3/8 seam with no hem, leaves
        ' SleeveHemWidth as it was, and resets FinLength to HipDepth.
        Select Case giGarmentType
            Case 9
                udtSetting.SeamAll = 1 / 4
                udtSetting.HemWidth = 1
                udtSetting.SleeveHemWidth = 1 / 2
            Case 11
                udtSetting.SeamAll = 3 / 8
                udtSetting.HemWidth = 0
                udtSetting.FinLength = udtSetting.HipDepth
            Case Else

                ' The two named styles keep the 5/8 seam but have no body or sleeve hem. All other
                ' styles get a 2 hem and a 1 sleeve hem.
                Select Case udtStyle.StyleName
                    Case "T1100-W", "P1100-W"
                        udtSetting.SeamAll = 5 / 8
                        udtSetting.HemWidth = 0
                        udtSetting.SleeveHemWidth = 0
                    Case Else
                        udtSetting.SeamAll = 5 / 8
                        udtSetting.HemWidth = 2
                        udtSetting.SleeveHemWidth = 1
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' This builds the working shell from udtDefault, plus FinLength from udtSetting.HipDepth. The
    ''' caller must fill both records first.
    ''' </summary>
    Friend Sub LoadShellDefaultSettings()

        udtShell.ChestEase = 0
        udtShell.WaistEase = 0
        udtShell.HipEase = 0
        udtShell.CrotchEase = 0
        udtShell.FinLength = udtSetting.HipDepth
        ' The sleeve length is the wrist length derived from gdShWrist minus 6.
        udtShell.SleeveLength = udtDefault.SleeveWristLen

        ' Body types 1 and 2 leave SleeveHem unchanged; only other types set it to 8.
        Select Case udtGlobal.BodyType
            Case 1

            Case 2

            Case Else
                udtShell.SleeveHem = 8
        End Select

        udtShell.FNeckDepth = 0
        udtShell.BNeckDepth = 0
        udtShell.NeckPoint = udtDefault.NeckPoint
        udtShell.NeckWidth = udtDefault.NeckWidth

        ' In every branch the front gets the negated value and the back the value itself, e.g.
        ' 0.25 gives front -0.25 and back 0.25, and -0.5 gives front 0.5 and back -0.5.
        If udtShell.NeckPoint = 0 Then
            udtShell.FNeckPoint = 0
            udtShell.BNeckPoint = 0
        ElseIf udtShell.NeckPoint > 0 Then
            udtShell.FNeckPoint = -udtShell.NeckPoint
            udtShell.BNeckPoint = udtShell.NeckPoint
        ElseIf udtShell.NeckPoint < 0 Then
            udtShell.FNeckPoint = Math.Abs(udtShell.NeckPoint)
            udtShell.BNeckPoint = udtShell.NeckPoint
        End If

        udtShell.ShoulderLength = udtDefault.ShoulderLength
        udtShell.ShoulderHeight = udtDefault.ShoulderHeight
        udtShell.ShoulderPoint = udtDefault.ShoulderPoint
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

        ' The shell starts with one dart of each kind and an upper back dart flag of 1.
        udtShell.UpperBackDart = 1
        udtShell.NumFTorsoDarts = 1
        udtShell.NumBTorsoDarts = 1
        udtShell.NumFWaistDarts = 1
        udtShell.NumBWaistDarts = 1
        udtShell.SideArmPoint = udtDefault.SideArmPoint
        udtShell.SideWaistPoint = udtDefault.SideWaistPoint
        udtShell.SideHipPoint = udtDefault.SideHipPoint
        udtShell.LowWaist = udtDefault.LowWaist

        udtShell.CfDrop = udtDefault.CfDrop
        udtShell.CbDrop = udtDefault.CbDrop
        udtShell.SsDrop = udtDefault.SsDrop
        udtShell.SsMove = udtDefault.SSMove
        udtShell.FCrotchExt = udtDefault.FCrotchExt
        udtShell.BCrotchExt = udtDefault.BCrotchExt

        ' HipDepth comes from udtDefault, which is always 8, whereas FinLength above uses
        ' udtSetting.HipDepth.
        udtShell.HipDepth = udtDefault.HipDepth
        udtShell.WildCut = udtDefault.WildCut
        udtShell.FChestLevel = udtDefault.FChestLevel
        udtShell.BChestLevel = udtDefault.BChestLevel
        udtShell.FChestWidth = udtDefault.FChestWidth
        udtShell.BChestWidth = udtDefault.BChestWidth
        udtShell.FCrotchHeight = udtDefault.FCrotchHeight
        udtShell.BCrotchHeight = udtDefault.BCrotchHeight
        udtShell.FCrotchWidth = udtDefault.FCrotchWidth
        udtShell.BCrotchWidth = udtDefault.BCrotchWidth
    End Sub
End Module
