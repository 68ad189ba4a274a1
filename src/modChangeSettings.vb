' Fills the length and depth drop-downs of the pattern screen with allowed values and picks the
' value shown, using body measurements in udtMeas, style codes in udtStyle and current settings in
' udtSetting. Each Change routine follows the same path: clear the list, choose a range by style
' code, and fill it. When udtGlobal.iUnits is 0 the range is in base units; when it is 1 the
' bounds are multiplied by udtGlobal.dUnits. Each routine then writes a default or clamped value
' back to udtSetting and to the combo text. The shared flag gbLoadStyle decides whether a stored
' setting is kept or replaced, and the Reset and Enable routines clear the neck, arm and crotch
' shaping only when it is False. ChangeFrontNeckDepth calls ResetNeckShape before filling its
' list, and ChangeNotchDepth reads FNeckDepth, so it gives current bounds only after the neck
' depth has been set.
#Region " Imports "

Imports cyneRia.modGlobals
Imports cyneRia.modStructures
Imports cyneRia.modDefaultGlobals
Imports cyneRia.modContralArrays

#End Region

''' <summary>
''' Holds no fields of its own; every routine reads and writes globals and form controls declared
''' outside this module, so results depend on what udtMeas, udtSetting, udtStyle and udtGlobal hold
''' at call time.
''' </summary>
Module modChangeSettings

#Region " Finished Length "

    ''' <summary>
    ''' Rebuilds cmbLength for a bodice length group chosen by iLength and sets
    ''' udtSetting.FinLength, the offset added below Cb; the combo shows Cb plus that offset. Groups
    ''' 1 and 4 reach down to Cb + gdSideseam + 4, group 2 spans Cb to Cb + 4 and group 3 spans Cb +
    ''' 4 to Cb + 10. An iLength outside 1 to 4 leaves the list and settings untouched.
    ''' </summary>
    Friend Sub ChangeFinishedLength(ByVal iLength As Integer)
        Try
            Dim ctr As Integer

            Select Case iLength
                Case 1 'Blk 10W 12W 14W 16W 18W 20W 24W 12P 10B
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            cmbLength.Properties.Items.Clear()
                            ' ctr is an Integer, so the Double start is rounded: with Cb 16 and
                            ' HipDepth 8, 16 + 2.67 = 18.67 gives a first item of 19, and with
                            ' gdSideseam 20 the list runs 19 to 40 in whole steps.
                            For ctr = udtMeas.Cb + (udtSetting.HipDepth / 3) To udtMeas.Cb + (gdSideseam + 4)
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            ' Shows Cb + HipDepth, e.g. 16 + 8 = 24, but stores only the HipDepth
                            ' offset, so code reading FinLength must add Cb back to get the full
                            ' length.
                            cmbLength.Text = CInt(udtMeas.Cb + udtSetting.HipDepth).ToString()
                            udtSetting.FinLength = udtSetting.HipDepth
                        Case 1 'Russian
                            cmbLength.Properties.Items.Clear()
                            ' Both bounds are converted before the loop, so items step by 1 in the
                            ' converted unit rather than by dUnits; if dUnits were 2.5, the same
                            ' 18.67 to 40 range would become 46.67 to 100, rounded to 47 to 100.
                            For ctr = (udtMeas.Cb + (udtSetting.HipDepth / 3)) * udtGlobal.dUnits To (udtMeas.Cb + (gdSideseam + 4)) * udtGlobal.dUnits
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            cmbLength.Text = CInt((udtMeas.Cb + udtSetting.HipDepth) * udtGlobal.dUnits).ToString()
                            udtSetting.FinLength = udtSetting.HipDepth
                    End Select
                    ' Group 1 clears gbLengthChanged while groups 2 and 3 set it; group 4 leaves
                    ' whatever value it already had.
                    gbLengthChanged = False
                Case 2 'Socket
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            cmbLength.Properties.Items.Clear()
                            For ctr = udtMeas.Cb To udtMeas.Cb + 4
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            cmbLength.Text = CInt(udtMeas.Cb + 2).ToString()
                            ' The stored offset 2 matches the Cb + 2 shown above; the text and
                            ' FinLength are set separately, so both must change together to stay
                            ' in step.
                            udtSetting.FinLength = 2
                        Case 1 'Russian
                            cmbLength.Properties.Items.Clear()
                            For ctr = udtMeas.Cb * udtGlobal.dUnits To (udtMeas.Cb + 4) * udtGlobal.dUnits
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            cmbLength.Text = CInt((udtMeas.Cb + 2) * udtGlobal.dUnits).ToString()
                            udtSetting.FinLength = 2
                    End Select
                    gbLengthChanged = True
                Case 3 'Blk Mini 8W 6W 4W 2W 14P 8P 6P 2B
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            cmbLength.Properties.Items.Clear()
                            For ctr = udtMeas.Cb + 4 To udtMeas.Cb + 10
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            ' FinLength is set before the text line because the text is computed
                            ' from it, giving Cb + 8 inside the Cb + 4 to Cb + 10 list.
                            udtSetting.FinLength = 8
                            cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString()
                        Case 1 'Russian
                            cmbLength.Properties.Items.Clear()
                            For ctr = (udtMeas.Cb + 4) * udtGlobal.dUnits To (udtMeas.Cb + 10) * udtGlobal.dUnits
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            udtSetting.FinLength = 8
                            cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString()
                    End Select
                    gbLengthChanged = True
                Case 4 'Bib
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            cmbLength.Properties.Items.Clear()
                            ' Group 4 starts the list at half the hip depth below Cb instead of a
                            ' third; with Cb 16 and HipDepth 8 the first item is 20.
                            For ctr = udtMeas.Cb + (udtSetting.HipDepth / 2) To udtMeas.Cb + (gdSideseam + 4)
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            ' Keeps an existing FinLength unless it is shorter than half the hip
                            ' depth, rounded by CInt; in that case it jumps to the full HipDepth.
                            ' With HipDepth 8, a FinLength of 3 becomes 8 while 5 stays.
                            If udtSetting.FinLength < CInt(udtSetting.HipDepth / 2) Then udtSetting.FinLength = udtSetting.HipDepth
                            cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString()
                        Case 1 'Russian
                            cmbLength.Properties.Items.Clear()
                            For ctr = (udtMeas.Cb + (udtSetting.HipDepth / 2)) * udtGlobal.dUnits To (udtMeas.Cb + (gdSideseam + 4)) * udtGlobal.dUnits
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            If udtSetting.FinLength < CInt(udtSetting.HipDepth / 2) Then udtSetting.FinLength = udtSetting.HipDepth
                            cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString()
                    End Select
            End Select

            Exit Sub
        Catch ex As Exception
            ' Any exception is passed to GeneralError with this method's name; the list may be
            ' left cleared or partly filled if the failure happened mid-loop.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sheath counterpart of ChangeFinishedLength for iLength groups 1 to 3; it has no group 4.
    ''' Group 1 keeps a nonzero FinLength, and group 2 uses offset 0 so the text is Cb itself. Group
    ''' 3 uses a Cb + 2 to Cb + 6 range with offset 2.
    ''' </summary>
    Friend Sub ChangeFinishedSheathLength(ByVal iLength As Integer)
        Try
            Dim ctr As Integer

            Select Case iLength
                Case 1 'Blk 10W 12W 14W 16W 18W 20W 24W 12P 10B
                    ' Only a FinLength of 0 is replaced, so a value left by an earlier call or a
                    ' loaded style carries over; because group 2 below sets it to 0, switching
                    ' from group 2 back to group 1 restores HipDepth.
                    If udtSetting.FinLength = 0 Then udtSetting.FinLength = udtSetting.HipDepth
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            cmbLength.Properties.Items.Clear()
                            For ctr = udtMeas.Cb + (udtSetting.HipDepth / 3) To udtMeas.Cb + (gdSideseam + 4)
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            cmbLength.Text = CInt(udtMeas.Cb + udtSetting.FinLength).ToString()
                        Case 1 'Russian
                            cmbLength.Properties.Items.Clear()
                            For ctr = (udtMeas.Cb + (udtSetting.HipDepth / 3)) * udtGlobal.dUnits To (udtMeas.Cb + (gdSideseam + 4)) * udtGlobal.dUnits
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString()
                    End Select
                    gbLengthChanged = False
                Case 2 'Socket
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            cmbLength.Properties.Items.Clear()
                            For ctr = udtMeas.Cb To udtMeas.Cb + 4
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            ' Socket length is Cb itself, so the offset is 0 and the text shows Cb
                            ' unchanged.
                            cmbLength.Text = CInt(udtMeas.Cb).ToString()
                            udtSetting.FinLength = 0
                        Case 1 'Russian
                            cmbLength.Properties.Items.Clear()
                            For ctr = udtMeas.Cb * udtGlobal.dUnits To (udtMeas.Cb + 4) * udtGlobal.dUnits
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            cmbLength.Text = CInt(udtMeas.Cb * udtGlobal.dUnits).ToString()
                            udtSetting.FinLength = 0
                    End Select
                    gbLengthChanged = True
                Case 3 'Blk Mini 8W 6W 4W 2W 14P 8P 6P 2B
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            cmbLength.Properties.Items.Clear()
                            ' The sheath mini range starts at Cb + 2 rather than Cb + 4, and Cb +
                            ' 2 is the value selected.
                            For ctr = udtMeas.Cb + 2 To udtMeas.Cb + 6
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            cmbLength.Text = CInt(udtMeas.Cb + 2).ToString()
                            udtSetting.FinLength = 2
                        Case 1 'Russian
                            cmbLength.Properties.Items.Clear()
                            For ctr = (udtMeas.Cb + 2) * udtGlobal.dUnits To (udtMeas.Cb + 6) * udtGlobal.dUnits
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            cmbLength.Text = CInt((udtMeas.Cb + 2) * udtGlobal.dUnits).ToString()
                            udtSetting.FinLength = 2
                    End Select
                    gbLengthChanged = True
            End Select

        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds cmbSleeveLength from gdShWrist. SleeveStyle 16 gets a narrow band near the full
    ''' wrist length and returns early; every other style gets a list from a short sleeve up to
    ''' gdShWrist - 3. No Try block wraps this routine, so an error reaches the caller.
    ''' </summary>
    Friend Sub ChangeSleeveLength()
        Dim i As Double

        Select Case udtStyle.SleeveStyle
            Case 16 'Raglan T sleeves
                cmbSleeveLength.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0 'Italian, Serbian, Romanian, American, English
                        ' Bounds are rounded to whole numbers before stepping by 0.5: with
                        ' gdShWrist 23.4 the list is 15, 15.5, ... 20, eleven items.
                        For i = CInt(gdShWrist - 8) To CInt(gdShWrist - 3) Step 0.5
                            cmbSleeveLength.Properties.Items.Add(i)
                        Next
                        ' The default text comes from udtDefault.SleeveWristLen, and
                        ' udtSetting.SleeveLength is not touched in this branch.
                        cmbSleeveLength.Text = udtDefault.SleeveWristLen.ToString
                    Case 1 'Russian
                        ' The converted range starts at gdShWrist - 6 rather than - 8 and its
                        ' bounds are not rounded first; each item is rounded to one decimal when
                        ' added. If dUnits were 2.5 with gdShWrist 23.4, items would run from 43.5
                        ' in 1.25 steps up to 51.
                        For i = (gdShWrist - 6) * udtGlobal.dUnits To (gdShWrist - 3) * udtGlobal.dUnits Step 1.25
                            cmbSleeveLength.Properties.Items.Add(Math.Round(i, 1))
                        Next
                        cmbSleeveLength.Text = Math.Round(udtDefault.SleeveWristLen * udtGlobal.dUnits, 1).ToString
                End Select
                Exit Sub
        End Select

        cmbSleeveLength.Properties.Items.Clear()
        Select Case udtGlobal.iUnits
            Case 0 'Italian, Serbian, Romanian, American, English
                ' Short sleeves start at 2 in base units and 5 in converted units; the upper bound
                ' is rounded to a whole number before stepping by 0.5.
                For i = 2 To CInt(gdShWrist - 3) Step 0.5
                    cmbSleeveLength.Properties.Items.Add(i)
                Next
                ' In base units the stored SleeveLength is shown unchanged; in converted units it
                ' is multiplied by dUnits and rounded to one decimal.
                cmbSleeveLength.Text = udtSetting.SleeveLength.ToString
            Case 1 'Russian
                For i = 5 To (gdShWrist - 3) * udtGlobal.dUnits Step 1.25
                    cmbSleeveLength.Properties.Items.Add(Math.Round(i, 1))
                Next
                cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, 1).ToString
        End Select
    End Sub

#End Region

#Region " Pants Length "

    ''' <summary>
    ''' Rebuilds the pants length list. The style named P1102-W gets a range starting near
    ''' KneeDepth, all other styles start at a crotch depth derived from hip size, and both end at
    ''' giInseam + 4. PantsFinLength holds the full length rather than an offset, so it is shown
    ''' directly.
    ''' </summary>
    Friend Sub ChangeFinishedPantLength()
        Try
            Dim ctr As Double
            Dim iCrotch As Double

            Select Case udtStyle.StyleName
                Case "P1102-W" 'Target short
                    cmbLength.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            ' CInt rounds the start before the Double counter steps by 1:
                            ' KneeDepth 21.3 gives 16.3, rounded to 16, so with giInseam 30 the
                            ' items are 16 to 34.
                            For ctr = CInt(udtSetting.KneeDepth - 5) To giInseam + 4
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            ' A stored length below the rounded knee depth is reset to giInseam;
                            ' with KneeDepth 21.3 (rounded to 21), a length of 20 becomes the
                            ' inseam while 25 is kept.
                            If udtSetting.PantsFinLength < CInt(udtSetting.KneeDepth) Then udtSetting.PantsFinLength = giInseam
                            cmbLength.Text = udtSetting.PantsFinLength.ToString
                        Case 1 'Russian
                            ' The converted loop starts at KneeDepth itself, not KneeDepth - 5,
                            ' and steps by 1 from an unrounded start, so items can carry a
                            ' fraction.
                            For ctr = udtSetting.KneeDepth * udtGlobal.dUnits To (giInseam + 4) * udtGlobal.dUnits
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            If udtSetting.PantsFinLength < CInt(udtSetting.KneeDepth) Then udtSetting.PantsFinLength = giInseam
                            cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    End Select
                Case Else
                    ' A quarter of hip plus ease, scaled by gdFCrotch: HipCir 38 and HipEase 2
                    ' give 10, and a gdFCrotch of 1.5 would make the list start at 15.
                    iCrotch = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * gdFCrotch
                    cmbLength.Properties.Items.Clear()
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            For ctr = CInt(iCrotch) To giInseam + 4
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            ' PantsFinLength is shown as stored, with no clamp to the list range.
                            cmbLength.Text = udtSetting.PantsFinLength.ToString
                        Case 1 'Russian
                            For ctr = iCrotch * udtGlobal.dUnits To (giInseam + 4) * udtGlobal.dUnits
                                cmbLength.Properties.Items.Add(ctr)
                            Next
                            cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    End Select
            End Select
            Exit Sub
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub


#End Region

#Region " Upper Body Details "

    ''' <summary>
    ''' Rebuilds cmbFNeckDepth for the current front neckline code, with the default group split
    ''' further by style name. Each branch picks a range and then either keeps FNeckDepth (when
    ''' loading a style or when it is already in range) or writes a default. FNeckDepth is kept in
    ''' base units; the combo text is the converted figure.
    ''' </summary>
    Friend Sub ChangeFrontNeckDepth()
        Try
            Dim ctr As Double
            Dim dCf As Double

            ' Runs first so that, outside style loading, any neck width and height tweaks are
            ' zeroed before a new depth range is offered.
            ResetNeckShape()

            Select Case udtStyle.FNeckline
                Case 24, 25 'Halter
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            cmbFNeckDepth.Properties.Items.Clear()
                            For ctr = 1 To 2 Step 0.125
                                cmbFNeckDepth.Properties.Items.Add(ctr)
                            Next
                            ' When a saved style is being loaded the stored depth is shown as is;
                            ' otherwise the halter default of 1 is forced.
                            If gbLoadStyle = True Then
                                cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString
                            Else
                                cmbFNeckDepth.Text = "1"
                                udtSetting.FNeckDepth = 1
                            End If
                        Case 1 'Russian
                            cmbFNeckDepth.Properties.Items.Clear()
                            For ctr = 2.5 To 5 Step 0.5
                                cmbFNeckDepth.Properties.Items.Add(ctr)
                            Next
                            If gbLoadStyle = True Then
                                cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                            Else
                                ' The text and the stored value are set separately here: the combo
                                ' shows the literal 2.5 while FNeckDepth stays 1 in base units.
                                cmbFNeckDepth.Text = "2.5"
                                udtSetting.FNeckDepth = 1
                            End If
                    End Select
                Case 1, 30, 32, 33 'Tube, Elastic Tube, Banded One Shoulder, Banded Tent
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            cmbFNeckDepth.Properties.Items.Clear()
                            ' Tube-type necklines allow a depth from -0.5 up to 1.5 in eighth
                            ' steps, 17 items.
                            For ctr = -0.5 To 1.5 Step 0.125
                                cmbFNeckDepth.Properties.Items.Add(ctr)
                            Next
                            ' These necklines reset to 0.5 on every call, with no gbLoadStyle
                            ' check, so a loaded depth is replaced.
                            udtSetting.FNeckDepth = 0.5
                            cmbFNeckDepth.Text = (0.5).ToString
                        Case 1 'Russian
                            cmbFNeckDepth.Properties.Items.Clear()
                            For ctr = -1 To 4 Step 1
                                cmbFNeckDepth.Properties.Items.Add(ctr)
                            Next
                            udtSetting.FNeckDepth = 0.5
                            ' The literal 1.25 is shown alongside the stored 0.5 base-unit value.
                            cmbFNeckDepth.Text = (1.25).ToString
                    End Select
                Case 22 'Straight Drop One Shoulder
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            cmbFNeckDepth.Properties.Items.Clear()
                            For ctr = 0 To 1 Step 0.125
                                cmbFNeckDepth.Properties.Items.Add(ctr)
                            Next
                            If gbLoadStyle = True Then
                                cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString()
                            Else
                                cmbFNeckDepth.Text = "0"
                                udtSetting.FNeckDepth = 0
                            End If
                        Case 1 'Russian
                            cmbFNeckDepth.Properties.Items.Clear()
                            For ctr = 0 To 2.5 Step 0.5
                                cmbFNeckDepth.Properties.Items.Add(ctr)
                            Next
                            If gbLoadStyle = True Then
                                cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                            Else
                                cmbFNeckDepth.Text = "0"
                                udtSetting.FNeckDepth = 0
                            End If
                    End Select
                Case 11, 12 'Scoop, V-Neck
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            cmbFNeckDepth.Properties.Items.Clear()
                            ' The upper limit is centre-front length plus half the hip depth: Cf
                            ' 14 and HipDepth 8 give 18, so the list is 4, 4.5, ... 18, 29 items.
                            dCf = udtMeas.Cf + udtSetting.HipDepth / 2
                            For ctr = 4 To dCf Step 0.5
                                cmbFNeckDepth.Properties.Items.Add(ctr)
                            Next
                            ' A stored depth above 4 is kept in any case; at 4 or below it is kept
                            ' only when loading, else set to 8.
                            If udtSetting.FNeckDepth > 4 Then
                                cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString()
                            Else
                                If gbLoadStyle = True Then
                                    cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString()
                                Else
                                    cmbFNeckDepth.Text = "8"
                                    udtSetting.FNeckDepth = 8
                                End If
                            End If
                        Case 1 'Russian
                            Dim dCfR As Double

                            cmbFNeckDepth.Properties.Items.Clear()
                            ' CInt rounds the converted limit, and the loop steps by whole numbers
                            ' from 4.
                            dCfR = CInt((udtMeas.Cf + udtSetting.HipDepth / 2) * udtGlobal.dUnits)
                            For ctr = 4 To dCfR
                                cmbFNeckDepth.Properties.Items.Add(ctr)
                            Next
                            If udtSetting.FNeckDepth > 4 Then
                                ' Rounds the stored base value to a whole number before showing
                                ' it, so 8.4 becomes 8 and the combo shows 8 times dUnits.
                                udtSetting.FNeckDepth = CInt(udtSetting.FNeckDepth)
                                cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                            Else
                                If gbLoadStyle = True Then
                                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString
                                Else
                                    cmbFNeckDepth.Text = "20"
                                    udtSetting.FNeckDepth = 8
                                End If
                            End If
                    End Select
                ' Codes 4 and 7 neither clear nor refill the list, so whatever the previous
                ' neckline left stays visible.
                Case 4, 7
                Case Else
                    Select Case udtStyle.StyleName
                        ' These two style names use a fixed 3 to 9 range in quarter steps, 25
                        ' items, and show the stored depth without any check.
                        Case "T1105-W", "D1109-W"
                            Select Case udtGlobal.iUnits
                                Case 0 'Romanian, Serbian, Italian, English, American
                                    cmbFNeckDepth.Properties.Items.Clear()
                                    For ctr = 3 To 9 Step 0.25
                                        cmbFNeckDepth.Properties.Items.Add(ctr)
                                    Next
                                    cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString()
                                Case 1 'Russian
                                    cmbFNeckDepth.Properties.Items.Clear()
                                    For ctr = 10 To 18
                                        cmbFNeckDepth.Properties.Items.Add(ctr)
                                    Next
                                    udtSetting.FNeckDepth = udtSetting.FNeckDepth
                                    cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString()
                            End Select
                        ' Sundress depth is limited to 0 through 3 in quarter steps (13 items); a
                        ' stored value under 3 is kept, and 3 or more is kept only when loading,
                        ' else reset to 0.
                        Case "Sundress"
                            Select Case udtGlobal.iUnits
                                Case 0 'Romanian, Serbian, Italian, English, American
                                    cmbFNeckDepth.Properties.Items.Clear()
                                    For ctr = 0 To 3 Step 0.25
                                        cmbFNeckDepth.Properties.Items.Add(ctr)
                                    Next
                                    If udtSetting.FNeckDepth < 3 Then
                                        cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString()
                                    Else
                                        If gbLoadStyle = True Then
                                            cmbFNeckDepth.Text = (udtSetting.FNeckDepth).ToString()
                                        Else
                                            udtSetting.FNeckDepth = 0
                                            cmbFNeckDepth.Text = "0"
                                        End If
                                    End If
                                Case 1 'Russian
                                    cmbFNeckDepth.Properties.Items.Clear()
                                    ' iHLRus is an Integer, so 3 times dUnits is rounded before it
                                    ' bounds the loop; if dUnits were 2.5, the 7.5 would round to
                                    ' 8 and the items would be 0 to 8.
                                    Dim iHLRus As Integer = 3 * udtGlobal.dUnits
                                    For ctr = 0 To iHLRus
                                        cmbFNeckDepth.Properties.Items.Add(ctr)
                                    Next
                                    If udtSetting.FNeckDepth < 3 Then
                                        udtSetting.FNeckDepth = udtSetting.FNeckDepth
                                        cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString()
                                    Else
                                        If gbLoadStyle = True Then
                                            cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString()
                                        Else
                                            udtSetting.FNeckDepth = 0
                                            cmbFNeckDepth.Text = "0"
                                        End If
                                    End If
                            End Select
                        ' Default branch for all other necklines: range from 1 to Cf + HipDepth /
                        ' 2 in half steps; depths above 2 are kept, otherwise kept only when
                        ' loading, else set to 5 in base units.
                        Case Else 'no longer using False Body type.  That has been changed back to non fitted
                            Select Case udtGlobal.iUnits
                                Case 0 'Romanian, Serbian, Italian, English, American
                                    cmbFNeckDepth.Properties.Items.Clear()
                                    dCf = udtMeas.Cf + udtSetting.HipDepth / 2
                                    For ctr = 1 To dCf Step 0.5
                                        cmbFNeckDepth.Properties.Items.Add(ctr)
                                    Next
                                    If udtSetting.FNeckDepth > 2 Then
                                        cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString()
                                    Else
                                        If gbLoadStyle = True Then
                                            cmbFNeckDepth.Text = udtSetting.FNeckDepth.ToString()
                                        Else
                                            udtSetting.FNeckDepth = 5
                                            cmbFNeckDepth.Text = "5"
                                        End If
                                    End If
                                Case 1 'Russian
                                    cmbFNeckDepth.Properties.Items.Clear()
                                    Dim dCfR As Double
                                    dCfR = CInt((udtMeas.Cf + udtSetting.HipDepth / 2) * udtGlobal.dUnits)
                                    For ctr = 1 To dCfR
                                        cmbFNeckDepth.Properties.Items.Add(ctr)
                                    Next
                                    If udtSetting.FNeckDepth > 2 Then
                                        udtSetting.FNeckDepth = udtSetting.FNeckDepth
                                        cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString()
                                    Else
                                        If gbLoadStyle = True Then
                                            cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString()
                                        Else
                                            ' Stores 6 in base units while showing the literal 15;
                                            ' the base-unit branch above defaults to 5 instead.
                                            udtSetting.FNeckDepth = 6
                                            cmbFNeckDepth.Text = "15"
                                        End If
                                    End If
                            End Select
                    End Select
            End Select

            Exit Sub
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back neck counterpart of ChangeFrontNeckDepth, keyed on udtStyle.BNeckline. Unlike the front
    ''' version it does not call ResetNeckShape, and the tube group shows the stored BNeckDepth
    ''' instead of forcing a default.
    ''' </summary>
    Friend Sub ChangeBackNeckDepth()
        Try
            Dim ctr As Double
            Dim dCf As Double
            Select Case udtStyle.BNeckline
                Case 1, 10, 11 'Tube, Wide Round, V Neck
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            cmbBNeckDepth.Properties.Items.Clear()
                            For ctr = -0.5 To 1.5 Step 0.125
                                cmbBNeckDepth.Properties.Items.Add(ctr)
                            Next
                            cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString()
                        Case 1 'Russian
                            cmbBNeckDepth.Properties.Items.Clear()
                            For ctr = -1 To 4 Step 1
                                cmbBNeckDepth.Properties.Items.Add(ctr)
                            Next
                            cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                    End Select
                ' Elastic tube back neck sits lower, 2 to 5 in eighth steps (25 items), defaulting
                ' to 3 unless a style is loading.
                Case 16 'Elastic Tube
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            cmbBNeckDepth.Properties.Items.Clear()
                            For ctr = 2 To 5 Step 0.125
                                cmbBNeckDepth.Properties.Items.Add(ctr)
                            Next
                            If gbLoadStyle = True Then
                                cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString()
                            Else
                                cmbBNeckDepth.Text = "3"
                                udtSetting.BNeckDepth = 3
                            End If
                        Case 1 'Russian
                            cmbBNeckDepth.Properties.Items.Clear()
                            For ctr = 5 To 10 Step 0.5
                                cmbBNeckDepth.Properties.Items.Add(ctr)
                            Next
                            If gbLoadStyle = True Then
                                cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString()
                            Else
                                cmbBNeckDepth.Text = "7.5"
                                udtSetting.BNeckDepth = 3
                            End If
                    End Select
                ' Code 4 leaves the back list and text untouched.
                Case 4
                Case Else
                    Select Case udtStyle.StyleName
                        Case "D1109-W"
                            Select Case udtGlobal.iUnits
                                Case 0 'Romanian, Serbian, Italian, English, American
                                    cmbBNeckDepth.Properties.Items.Clear()
                                    For ctr = 3 To 9 Step 0.25
                                        cmbBNeckDepth.Properties.Items.Add(ctr)
                                    Next
                                    cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString()
                                Case 1 'Russian
                                    cmbBNeckDepth.Properties.Items.Clear()
                                    For ctr = 10 To 18
                                        cmbBNeckDepth.Properties.Items.Add(ctr)
                                    Next
                                    udtSetting.BNeckDepth = udtSetting.BNeckDepth
                                    cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString()
                            End Select
                        Case Else 'no longer using False Body type.  That has been changed back to non fitted
                            Select Case udtGlobal.iUnits
                                Case 0 'Romanian, Serbian, Italian, English, American
                                    cmbBNeckDepth.Properties.Items.Clear()
                                    dCf = udtMeas.Cf + udtSetting.HipDepth / 2
                                    For ctr = 1 To dCf Step 0.5
                                        cmbBNeckDepth.Properties.Items.Add(ctr)
                                    Next
                                    If udtSetting.BNeckDepth > 2 Then
                                        ' Stored back depths above 2 are rounded to whole base
                                        ' units; CInt rounds halves to even, so 5.5 becomes 6 and
                                        ' 4.5 becomes 4.
                                        udtSetting.BNeckDepth = CInt(udtSetting.BNeckDepth)
                                        cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString()
                                    Else
                                        If gbLoadStyle = True Then
                                            cmbBNeckDepth.Text = udtSetting.BNeckDepth.ToString()
                                        Else
                                            cmbBNeckDepth.Text = "5"
                                            udtSetting.BNeckDepth = 5
                                        End If
                                    End If
                                Case 1 'Russian
                                    cmbBNeckDepth.Properties.Items.Clear()
                                    Dim dCfR As Double
                                    dCfR = CInt((udtMeas.Cf + udtSetting.HipDepth / 2) * udtGlobal.dUnits)
                                    For ctr = 1 To dCfR
                                        cmbBNeckDepth.Properties.Items.Add(ctr)
                                    Next
                                    If udtSetting.BNeckDepth > 2 Then
                                        udtSetting.BNeckDepth = CInt(udtSetting.BNeckDepth)
                                        cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString()
                                    Else
                                        If gbLoadStyle = True Then
                                            cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
                                        Else
                                            cmbBNeckDepth.Text = "15"
                                            udtSetting.BNeckDepth = 6
                                        End If
                                    End If
                            End Select
                    End Select
            End Select

            Exit Sub
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
#End Region

#Region " Sleeve Hem  "

    ''' <summary>
    ''' Rebuilds cmbSleeveHemCir. SleeveSeam codes 4 and 5 are checked first and take priority over
    ''' SleeveStyle; otherwise the listed flared sleeve styles get the same fixed range and the rest
    ''' get a range tied to the bicep. No Try block is used.
    ''' </summary>
    Friend Sub ChangeSleeveHemCircumference()

        Select Case udtStyle.SleeveSeam
            Case 4, 5 '1/4 Circle, 1/8 Circle
                Dim ctr As Double
                cmbSleeveHemCir.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' Fixed list 4 to 10 in quarter steps, 25 items; the next line replaces a
                        ' stored value under 5 or over 10 with 8, so 12 becomes 8 while 6.5 is
                        ' kept.
                        For ctr = 4 To 10 Step 0.25
                            cmbSleeveHemCir.Properties.Items.Add(ctr)
                        Next
                        If udtSetting.SleeveHemCir < 5 Or udtSetting.SleeveHemCir > 10 Then udtSetting.SleeveHemCir = 8
                        cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString()
                    Case 1
                        ' The converted list is fixed at 10 to 25 in half steps rather than
                        ' derived from dUnits; the clamp still tests the base-unit value before it
                        ' is converted for display.
                        For ctr = 10 To 25 Step 0.5
                            cmbSleeveHemCir.Properties.Items.Add(Math.Round(ctr, 1))
                        Next
                        If udtSetting.SleeveHemCir < 5 Or udtSetting.SleeveHemCir > 10 Then udtSetting.SleeveHemCir = 8
                        cmbSleeveHemCir.Text = Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, 1).ToString
                End Select
            Case Else
                Select udtStyle.SleeveStyle
                    Case 9, 14, 15, 18, 32, 33 'Trumpet, 3/4 Salwar, Elbow Salwar, Ruffle, Ruffle to Elbow, Elbow Ruffle
                        Dim ctr As Double
                        cmbSleeveHemCir.Properties.Items.Clear()
                        Select Case udtGlobal.iUnits
                            Case 0
                                For ctr = 4 To 10 Step 0.25
                                    cmbSleeveHemCir.Properties.Items.Add(ctr)
                                Next
                                If udtSetting.SleeveHemCir < 5 Or udtSetting.SleeveHemCir > 10 Then udtSetting.SleeveHemCir = 8
                                cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString()
                            Case 1
                                For ctr = 10 To 25 Step 0.5
                                    cmbSleeveHemCir.Properties.Items.Add(Math.Round(ctr, 1))
                                Next
                                If udtSetting.SleeveHemCir < 5 Or udtSetting.SleeveHemCir > 10 Then udtSetting.SleeveHemCir = 8
                                cmbSleeveHemCir.Text = Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, 1).ToString()
                        End Select
                    Case Else
                        Dim ctr As Double
                        cmbSleeveHemCir.Properties.Items.Clear()
                        Select Case udtGlobal.iUnits
                            Case 0
                                ' Other sleeves may reach the bicep plus 5: Bicep 11 gives 4, 4.5,
                                ' ... 16. The stored value is shown without any clamp.
                                For ctr = 4 To udtMeas.Bicep + 5 Step 0.5
                                    cmbSleeveHemCir.Properties.Items.Add(ctr)
                                Next
                                cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString()
                            Case 1
                                ' The converted list starts at 10 and steps by 1.25, each item
                                ' rounded to one decimal.
                                For ctr = 10 To (udtMeas.Bicep + 5) * udtGlobal.dUnits Step 1.25
                                    cmbSleeveHemCir.Properties.Items.Add(Math.Round(ctr, 1))
                                Next
                                cmbSleeveHemCir.Text = Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, 1).ToString()
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the sleeve hem list for two hem modes chosen by iHem; both cover 5 to Bicep + 4 in
    ''' base units. Mode 2 also raises a stored circumference below the bicep up to the bicep. The
    ''' list is cleared before the Select, so an iHem other than 1 or 2 leaves it empty.
    ''' </summary>
    Friend Sub ChangeSleeveHem(ByVal iHem As Integer)
        Try
            Dim ctr As Double

            cmbSleeveHemCir.Properties.Items.Clear()
            Select Case iHem
                Case 1 'Circumference is greater than bicep measurement
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            For ctr = 5 To udtMeas.Bicep + 4 Step 0.5
                                cmbSleeveHemCir.Properties.Items.Add(ctr)
                            Next
                            cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString()
                        Case 1 'Russian
                            ' Converted bounds and text are rounded to whole numbers by CInt, so
                            ' items step by 1 from 10.
                            For ctr = 10 To CInt((udtMeas.Bicep + 4) * udtGlobal.dUnits)
                                cmbSleeveHemCir.Properties.Items.Add(ctr)
                            Next
                            cmbSleeveHemCir.Text = CInt(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString()
                    End Select
                Case 2 'Circumference is equal to or less than bicep measurement
                    Select Case udtGlobal.iUnits
                        Case 0 'Romanian, Serbian, Italian, English, American
                            For ctr = 5 To udtMeas.Bicep + 4 Step 0.5
                                cmbSleeveHemCir.Properties.Items.Add(ctr)
                            Next
                            ' Mode 2 raises a value below the bicep: Bicep 11 and a stored 9 give
                            ' 11, while 13 stays.
                            If udtSetting.SleeveHemCir < udtMeas.Bicep Then udtSetting.SleeveHemCir = udtMeas.Bicep
                            cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString()
                        Case 1 'Russian
                            ' The converted list in this mode starts at 12 instead of 10.
                            For ctr = 12 To CInt((udtMeas.Bicep + 4) * udtGlobal.dUnits)
                                cmbSleeveHemCir.Properties.Items.Add(ctr)
                            Next
                            If udtSetting.SleeveHemCir < udtMeas.Bicep Then udtSetting.SleeveHemCir = udtMeas.Bicep
                            cmbSleeveHemCir.Text = CInt(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString()
                    End Select
            End Select
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

#End Region

#Region " Kick Pleat "
    ''' <summary>
    ''' Rebuilds cmbKickPleat. The style named Peplum uses small heights up to 4; all other styles
    ''' use 6 to 25 in base units or 15 to 65 converted.
    ''' </summary>
    Friend Sub ChangeKickPleatHeight()

        Select Case udtStyle.StyleName
            Case "Peplum"
                Dim dStep As Double
                Dim iStep As Integer
                cmbKickPleat.Properties.Items.Clear()
                ' Heights above 4 are reset to 2 before the list is filled; values of 4 or below,
                ' including those under the 0.5 list start, are kept.
                If udtSetting.KickPleatHeight > 4 Then udtSetting.KickPleatHeight = 2

                Select Case udtGlobal.iUnits
                    Case 0
                        For dStep = 0.5 To 4 Step 0.25
                            cmbKickPleat.Properties.Items.Add(dStep)
                        Next
                        cmbKickPleat.Text = udtSetting.KickPleatHeight.ToString()
                    Case 1
                        ' The converted Peplum list holds only the odd whole numbers 1, 3, 5, 7
                        ' and 9, while the text is the stored height times dUnits rounded by CInt.
                        For iStep = 1 To 10 Step 2
                            cmbKickPleat.Properties.Items.Add(iStep)
                        Next
                        cmbKickPleat.Text = CInt(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString()
                End Select
            Case Else
                Dim iStep As Integer
                cmbKickPleat.Properties.Items.Clear()
                Select Case udtGlobal.iUnits
                    Case 0
                        ' Outside Peplum no clamp is applied, so a stored height is shown whatever
                        ' its value.
                        For iStep = 6 To 25 Step 1
                            cmbKickPleat.Properties.Items.Add(iStep)
                        Next
                        cmbKickPleat.Text = udtSetting.KickPleatHeight.ToString()
                    Case 1
                        For iStep = 15 To 65 Step 1
                            cmbKickPleat.Properties.Items.Add(iStep)
                        Next
                        cmbKickPleat.Text = CInt(udtSetting.KickPleatHeight * udtGlobal.dUnits).ToString()
                End Select
        End Select
    End Sub
#End Region

#Region " UBD Reset "
    ''' <summary>
    ''' Zeroes front and back neck height and width, both in udtSetting and in the spin editors, but
    ''' only when no saved style is being loaded, so loaded tweaks survive.
    ''' </summary>
    Friend Sub ResetNeckShape()
        If gbLoadStyle = False Then
            udtSetting.FNeckHeight = 0
            udtSetting.FNeckWidth = 0
            seFNeckUpDown.Text = "0"
            seFNeckLeftRight.Text = "0"
            udtSetting.BNeckHeight = 0
            udtSetting.BNeckWidth = 0
            seBNeckUpDown.Text = "0"
            seBNeckLeftRight.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Restores arm shaping to the udtDefault values in both settings and editors and clears
    ''' gbArmholeFlag; does nothing while gbLoadStyle is True.
    ''' </summary>
    Friend Sub ResetArmShape()
        If gbLoadStyle = False Then
            udtSetting.FChestLevel = udtDefault.FChestLevel
            udtSetting.FChestWidth = udtDefault.FChestWidth
            seFArmUpDown.Text = udtDefault.FChestLevel.ToString()
            seFArmLeftRight.Text = udtDefault.FChestWidth.ToString()
            udtSetting.BChestLevel = udtDefault.BChestLevel
            udtSetting.BChestWidth = udtDefault.BChestWidth
            seBArmUpDown.Text = udtDefault.BChestLevel.ToString()
            seBArmLeftRight.Text = udtDefault.BChestWidth.ToString()
            gbArmholeFlag = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the crotch shaping controls: restores udtDefault values and clears
    ''' gbCrotchToolFlag, only when not loading.
    ''' </summary>
    Friend Sub ResetCrotchShape()
        If gbLoadStyle = False Then
            udtSetting.FCrotchHeight = udtDefault.FCrotchHeight
            udtSetting.FCrotchWidth = udtDefault.FCrotchWidth
            seFPantUpDown.Text = udtDefault.FCrotchHeight.ToString()
            seFPantLeftRight.Text = udtDefault.FCrotchWidth.ToString()
            udtSetting.BCrotchHeight = udtDefault.BCrotchHeight
            udtSetting.BCrotchWidth = udtDefault.BCrotchWidth
            seBPantUpDown.Text = udtDefault.BCrotchHeight.ToString()
            seBPantLeftRight.Text = udtDefault.BCrotchWidth.ToString()
            gbCrotchToolFlag = False
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the arm shaping buttons and spin editors together; disabling them
    ''' outside style loading also resets the values, so disabled controls carry no custom shaping.
    ''' </summary>
    Friend Sub EnableArmShape(ByVal bEnabled As Boolean)
        btnFArmReset.Enabled = bEnabled
        btnBArmReset.Enabled = bEnabled
        seFArmLeftRight.Enabled = bEnabled
        seBArmLeftRight.Enabled = bEnabled
        seFArmUpDown.Enabled = bEnabled
        seBArmUpDown.Enabled = bEnabled
        If bEnabled = False And gbLoadStyle = False Then ResetArmShape()
    End Sub

    ''' <summary>
    ''' Crotch counterpart of EnableArmShape: toggles the pants shaping buttons and editors and
    ''' resets them through ResetCrotchShape when disabled outside loading.
    ''' </summary>
    Friend Sub EnableCrotchShape(ByVal bEnabled As Boolean)
        btnFPantReset.Enabled = bEnabled
        btnBPantReset.Enabled = bEnabled
        seFPantLeftRight.Enabled = bEnabled
        seBPantLeftRight.Enabled = bEnabled
        seFPantUpDown.Enabled = bEnabled
        seBPantUpDown.Enabled = bEnabled
        If bEnabled = False And gbLoadStyle = False Then ResetCrotchShape()
    End Sub

    ''' <summary>
    ''' bEna starts False, so only the listed front neckline codes enable neck shaping; every other
    ''' code disables the controls and, outside loading, zeroes the neck tweaks through
    ''' ResetNeckShape. The back neck controls follow the front neckline code too.
    ''' </summary>
    Friend Sub EnableNeckShape()
        Dim bEna As Boolean
        Select Case udtStyle.FNeckline
            Case 2, 5, 6, 16, 17, 19, 28 'Invisible line
                bEna = True
        End Select

        btnFNeckReset.Enabled = bEna
        btnBNeckReset.Enabled = bEna
        seFNeckLeftRight.Enabled = bEna
        seBNeckLeftRight.Enabled = bEna
        seFNeckUpDown.Enabled = bEna
        seBNeckUpDown.Enabled = bEna
        If bEna = False And gbLoadStyle = False Then ResetNeckShape()
    End Sub

#End Region

#Region " Noth Depth "
    ''' <summary>
    ''' Builds the notch depth list from the front neck depth, so FNeckDepth and Cf must already be
    ''' current.
    ''' </summary>
    Friend Sub ChangeNotchDepth()
        Dim dpcntr As Double
        Dim dMaxDepth As Double

        ' The deepest notch is half of Cf when the neck is deeper than that, else the neck depth
        ' minus 4. With Cf 14 and FNeckDepth 8 the limit is 7; with FNeckDepth 6 it is 2, giving
        ' 1, 1.25, ... 2. With FNeckDepth 5 or less the limit is 1 or lower and the list has at
        ' most one item.
        If udtSetting.FNeckDepth > udtMeas.Cf / 2 Then dMaxDepth = udtMeas.Cf / 2 Else dMaxDepth = udtSetting.FNeckDepth - 4

        cmbNotchDepth.Properties.Items.Clear()
        Select Case udtGlobal.iUnits
            Case 0
                For dpcntr = 1 To (dMaxDepth) Step 0.25
                    cmbNotchDepth.Properties.Items.Add(dpcntr)
                Next
            Case 1
                ' The converted list starts at 2.5 and runs to the rounded converted limit; if
                ' that limit is under 2.5 the loop adds nothing.
                For dpcntr = 2.5 To Math.Round(dMaxDepth * udtGlobal.dUnits, udtGlobal.RoundUnits) Step 0.25
                    cmbNotchDepth.Properties.Items.Add(dpcntr)
                Next
        End Select

        ' A notch deeper than the limit falls back to 1; a stored 3 with a limit of 2 becomes 1.
        If udtSetting.NotchDepth > dMaxDepth Then udtSetting.NotchDepth = 1
        ' The text is multiplied by dUnits and rounded to RoundUnits digits in both unit modes.
        cmbNotchDepth.Text = Math.Round(udtSetting.NotchDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
    End Sub

    ''' <summary>
    ''' Rebuilds cmbRaiseWaist for upper body length codes 2, 3 and 4. Other codes leave the list
    ''' empty but still show the stored RaiseWaist.
    ''' </summary>
    Friend Sub ChangeRaiseWaistline()
        Dim dpcntr As Double
        Dim dMaxDepth As Double

        cmbRaiseWaist.Properties.Items.Clear()
        Select Case udtStyle.ULength
            Case 2, 3
                ' The limit is Cf + 2.75 - DartPtVert - 3 passed through RoundQtr; Cf 14 and
                ' DartPtVert 9 give 4.75 before RoundQtr.
                dMaxDepth = RoundQtr(udtMeas.Cf + 2.75 - udtSetting.DartPtVert - 3)
                Select Case udtGlobal.iUnits
                    Case 0
                        For dpcntr = 1 To dMaxDepth Step 0.25
                            cmbRaiseWaist.Properties.Items.Add(dpcntr)
                        Next
                    Case 1
                        For dpcntr = 5 To Math.Round(dMaxDepth * udtGlobal.dUnits, udtGlobal.RoundUnits) Step 0.25
                            cmbRaiseWaist.Properties.Items.Add(dpcntr)
                        Next
                End Select
                ' RaiseWaist is pulled down to the limit when too high and set to the limit when
                ' zero or negative, so a stored 0 becomes the largest value offered.
                If udtSetting.RaiseWaist > dMaxDepth Then udtSetting.RaiseWaist = dMaxDepth
                If udtSetting.RaiseWaist <= 0 Then udtSetting.RaiseWaist = dMaxDepth
            Case 4
                ' For code 4 the range runs from -2 up to HipDepth - 2 in half steps: HipDepth 8
                ' gives -2, -1.5, ... 6, seventeen items.
                dMaxDepth = Math.Round(udtSetting.HipDepth - 2, udtGlobal.RoundUnits)
                Select Case udtGlobal.iUnits
                    Case 0
                        For dpcntr = -2 To dMaxDepth Step 0.5
                            cmbRaiseWaist.Properties.Items.Add(dpcntr)
                        Next
                    Case 1
                        For dpcntr = -5 To Math.Round(dMaxDepth * udtGlobal.dUnits, udtGlobal.RoundUnits) Step 0.5
                            cmbRaiseWaist.Properties.Items.Add(dpcntr)
                        Next
                End Select
                ' Code 4 resets RaiseWaist to 0 on every call, discarding any stored or loaded
                ' value.
                udtSetting.RaiseWaist = 0
        End Select


        ' This display step is shared by every branch and runs even when no branch matched.
        cmbRaiseWaist.Text = Math.Round(udtSetting.RaiseWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
    End Sub

#End Region

End Module
