Imports System.Math

Module modInfants

#Region " Sloper construction "

    Dim FHip As Double
    Dim BHip As Double
    Dim CFront As Double
    Dim CBack As Double
    Dim Sideseam As Double
    Dim Crotch As Double

#End Region

#Region "Used in Infant Dress and Infant Creeper Patterns  (I1132-W2, I1132-W3, and I3200) "

    ''' <summary>   Calculation of Finished Length of pants. </summary>
    ''' <remarks>   12/8/2010 </remarks>
    ''' <param name="FArmDepth">        The distance from origin to the outer point of the armscye. </param>
    ''' <param name="FrontFinLength">   Length of front pattern from origin to end of pattern---bottom of hem. </param>
    ''' <param name="BackFinLength">    Length of back pattern from origin to end of pattern---bottom of hem. </param>
    ''' <param name="HemAllowance">     The hem allowance. </param>

    Friend Sub GetInfantFinishedLength(ByVal FArmDepth As Point2d, ByRef FrontFinLength As Integer, ByRef BackFinLength As Integer, _
                                       ByRef HemAllowance As Double)

        Select Case udtStyle.StyleName
            Case "Crawler"
                ' Lengths are negative because the pattern runs downward from the origin. CInt
                ' rounds half to even, so a crotch depth of 5.5 gives -6.
                FrontFinLength = -CInt(gdCrotchDepth + 1)

                ' Take the back closer length.  If using overlap, buttons on left do not exist on back
                BackFinLength = -CInt(gdCrotchDepth + 4)
                HemAllowance = udtSetting.SeamAll

            Case "Yoked Dress"

                ' Waist is 7.5" below underarm for size 3
                FrontFinLength = FArmDepth.Y - 0.5
                BackFinLength = FArmDepth.Y - 0.5
                HemAllowance = udtSetting.SeamAll

                ' Length dress
                udtSetting.SkirtFinLength = udtSetting.FinLength + udtMeas.Cb * 0.44

            Case "Two Piece Dress"

                ' Waist is 7.5" below underarm for size 3
                FrontFinLength = 0
                BackFinLength = 0
                HemAllowance = udtSetting.SeamAll

                ' Length dress
                udtSetting.SkirtFinLength = udtSetting.SkirtFinLength + FrontFinLength

            Case Else
                ' FinLength is negated to run downward and rounded to an Integer.
                FrontFinLength = -udtSetting.FinLength
                BackFinLength = -udtSetting.FinLength
                ' Any positive HemlineTreatment swaps HemWidth for SeamAll.
                If udtStyle.HemlineTreatment > 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If

        End Select

    End Sub

#End Region

#Region "Used in Infant Dress and Infant Creeper Patterns  (I1132-W2, I1132-W3, and I3200) "

    ''' <summary>   Get the Bust Line for dresses and creepers.   </summary>
    ''' <remarks>   11/28/2010 </remarks>
    ''' <param name="Chest">        The distance from center front to the side seam across the bust.  
    '''                             This dimension is calculated mathematically in this procedure. </param>
    ''' <param name="Hip">          The distance from center front to the side seam across the hips.  
    '''                             This dimension is calculated mathematically in this procedure. </param>

    Friend Sub GetFrontChestHip(ByRef Chest As Double, ByRef Hip As Double)

        ' All three branches give a quarter circumference plus SideArmPoint. The back routine
        ' subtracts the same amount, so front plus back stays half the circumference.
        If udtSetting.SideArmPoint = 0 Then
            Chest = udtMeas.ChestCir / 4
            Hip = udtMeas.HipCir / 4
        ElseIf udtSetting.SideArmPoint > 0 Then
            Chest = udtMeas.ChestCir / 4 + udtSetting.SideArmPoint
            Hip = udtMeas.HipCir / 4 + udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            Chest = udtMeas.ChestCir / 4 + udtSetting.SideArmPoint
            Hip = udtMeas.HipCir / 4 + udtSetting.SideArmPoint
        End If

        ' Add ease
        Chest = Chest + udtSetting.ChestEase / 4
        Hip = Hip + udtSetting.ChestEase / 4

        ' Is the fit tight below the waist    
        ' Compare waistline to chest line.
        If udtStyle.WaistFit = 3 Then
            If Hip > Chest Then
                Chest = Hip
            ElseIf Chest > Hip Then
                Hip = Chest
            End If
        End If

        ' Since the illustration for coverall shows some of the side seam.
        ' They use Hip both chest and Hip for coverall
        Select Case udtStyle.StyleName
            ' This runs after the WaistFit step, so for I1105-C chest always equals hip, even when
            ' chest was the larger.
            Case "I1105-C"
                Chest = Hip
            Case Else
        End Select

    End Sub

    ''' <summary>   Get the Bust Line for dresses and creepers.   </summary>
    ''' <remarks>   11/28/2010 </remarks>
    ''' <param name="Chest">            The distance from center of the back to the side seam across the bust.  
    '''                                 This dimension is calculated mathematically in this procedure. </param>
    ''' <param name="Hip">              The distance from center of the back to the side seam across the hips.  
    '''                                 This dimension is calculated mathematically in this procedure. </param>

    Friend Sub GetBackChestHip(ByRef Chest As Double, ByRef Hip As Double)

        If udtSetting.SideArmPoint = 0 Then
            Chest = udtMeas.ChestCir / 4
            Hip = udtMeas.HipCir / 4
        ElseIf udtSetting.SideArmPoint > 0 Then
            ' Both nonzero branches reduce to a quarter circumference minus SideArmPoint.
            Chest = udtMeas.ChestCir / 4 - udtSetting.SideArmPoint
            Hip = udtMeas.HipCir / 4 - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            Chest = udtMeas.ChestCir / 4 + Abs(udtSetting.SideArmPoint)
            Hip = udtMeas.HipCir / 4 + Abs(udtSetting.SideArmPoint)
        End If

        ' Add ease
        Chest = Chest + udtSetting.ChestEase / 4
        Hip = Hip + udtSetting.ChestEase / 4

        ' Is the fit tight below the waist    
        ' Compare waistline to chest line.
        If udtStyle.WaistFit = 3 Then
            If Hip > Chest Then
                Chest = Hip
            ElseIf Chest > Hip Then
                Hip = Chest
            End If
        End If

        ' Since the illustration for coverall shows some of the side seam.
        ' They use Hip both chest and Hip for coverall
        Select Case udtStyle.StyleName
            Case "I1105-C"
                Chest = Hip
            Case Else
        End Select

    End Sub

#End Region

#Region " Infant Pants dimensions "

    ''' <summary>   Get the dimensions for infant pants. </summary>
    ''' <remarks>   5/16/2013. </remarks>
    ''' <param name="CfWaistPt">    The Cf Waist Pt. </param>
    ''' <param name="CbWaistPt">    The Cb Waist Pt. </param>
    ''' <param name="SideWaist">    The front side waist point. </param>
    ''' <param name="BSideWaist">   The back side waist point. </param>
    ''' <param name="FMidHip">      The front side hip point.  </param>
    ''' <param name="BMidHip">      The back side  hip point.  </param>
    ''' <param name="FSideHip">     The front side hip point.  </param>
    ''' <param name="BSideHip">     The back side hip point.  </param>
    ''' <param name="FCrotchPt">    The front crotch point.  </param>
    ''' <param name="BCrotchPt">    The back crotch point.  </param>
    ''' <param name="FMidCrotch">   The front mid crotch point.  </param>
    ''' <param name="BMidCrotch">   The back mid crotch point.  </param>
    ''' <param name="FWaist">       Front finished waist.  </param>
    ''' <param name="BWaist">       Back finished waist.  </param>
    ''' <param name="FGrain">       Front grainline location.  </param>
    ''' <param name="BGrain">       Back grainline location.  </param>
    ''' <param name="FHem">         Finished front hemline.  </param>
    ''' <param name="BHem">         Finished back hemline.  </param>
    ''' <param name="FCrotchExt">   The front crotch extension.  </param>
    ''' <param name="BCrotchExt">   The back crotch extension.  </param>

    Friend Sub GetInfantPantDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef SideWaist As Point2d, _
                                        ByRef BSideWaist As Point2d, ByRef FMidHip As Point2d, ByRef BMidHip As Point2d, _
                                        ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FCrotchPt As Point2d, _
                                        ByRef BCrotchPt As Point2d, ByRef FMidCrotch As Point2d, ByRef BMidCrotch As Point2d, _
                                        ByRef FWaist As Double, ByRef BWaist As Double, ByRef FGrain As Double, _
                                        ByRef BGrain As Double, ByRef FHem As Double, ByRef BHem As Double, _
                                        ByRef FCrotchExt As Double, ByRef BCrotchExt As Double)

        ' A zero LowWaist is replaced with the waist circumference and written back to udtSetting,
        ' so later calls see the filled value.
        If udtSetting.LowWaist = 0 Then udtSetting.LowWaist = udtMeas.WaistCir

        ' Each quarter takes a quarter of the ease; for example, WaistCir 18 and ChestEase 2 give
        ' FWaist and BWaist of 5.
        FWaist = (udtMeas.WaistCir + udtSetting.ChestEase) / 4
        BWaist = (udtMeas.WaistCir + udtSetting.ChestEase) / 4
        FHip = (udtMeas.HipCir + udtSetting.ChestEase) / 4
        BHip = (udtMeas.HipCir + udtSetting.ChestEase) / 4

        ' Sideseam measurements
        CFront = gdSideseam
        CBack = gdSideseam
        Sideseam = CFront

        ' Waist and Hip the same with side seam up to select group
        Select Case udtStyle.StyleName
            ' For these styles, waist and hip both take the larger quarter; the Else for equal
            ' values changes nothing.
            Case "I1104-C", "I1105-C"
                ' Pant sloper
                ' Keep yoke and main body the same width
                If FHip > FWaist Then
                    FWaist = FHip
                    BWaist = BHip
                ElseIf FWaist > FHip Then
                    FHip = FWaist
                    BHip = BWaist
                Else
                    FWaist = FHip
                    BWaist = BHip
                End If
            Case Else
        End Select

        ' Set crotch extensions
        gdFCrotch = 0.25
        gdBCrotch = 0.5

        ' Example: FHip 5 gives 1.25 plus FCrotchExt, and BHip 5 gives 2.5 plus BCrotchExt.
        FCrotchExt = (FHip * gdFCrotch) + udtSetting.FCrotchExt
        BCrotchExt = (BHip * gdBCrotch) + udtSetting.BCrotchExt

        ' Half the span from FSideHip (X = -FHip) to FCrotchPt (X = FCrotchExt); for example, FHip
        ' 5 and FCrotchExt 1.25 give 3.125.
        FGrain = (FHip + FCrotchExt) / 2                               ' Cf point
        ' The gdBodyWidth terms cancel, leaving (BCrotchExt + BHip) / 2, which is half the span
        ' from back side hip to back crotch point.
        BGrain = (gdBodyWidth + BCrotchExt - (gdBodyWidth - BHip)) / 2 ' Cb point

        ' The front is 0.25 under and the back 0.25 over half the hem circumference, so the two
        ' still sum to PantHemCir; for example, 12 gives 5.75 and 6.25.
        FHem = udtSetting.PantHemCir / 2 - 0.25
        BHem = udtSetting.PantHemCir / 2 + 0.25

        CfWaistPt.X = 0
        CfWaistPt.Y = CFront
        ' The back lies left of the front, with its centre back at -gdBodyWidth and its side at
        ' -(gdBodyWidth - BWaist).
        CbWaistPt.X = -gdBodyWidth    ' Gives the body width 
        CbWaistPt.Y = CBack

        SideWaist.X = -FWaist
        SideWaist.Y = Sideseam

        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = Sideseam

        ' Crotch depth is the same for both middle and sides
        Crotch = gdCrotchDepth + udtSetting.CrotchEase

        FCrotchPt.X = FCrotchExt
        FCrotchPt.Y = SideWaist.Y - Crotch

        BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
        BCrotchPt.Y = BSideWaist.Y - Crotch

        FMidHip.X = udtSetting.FCrotchWidth
        FMidHip.Y = SideWaist.Y - udtSetting.HipDepth + udtSetting.FCrotchHeight

        BMidHip.X = CbWaistPt.X + udtSetting.BCrotchWidth
        BMidHip.Y = BSideWaist.Y - udtSetting.HipDepth + udtSetting.BCrotchHeight

        FSideHip.X = -FHip
        FSideHip.Y = SideWaist.Y - udtSetting.HipDepth

        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth

        ' Set the CF and CB points for locations because they are at zero
        CfWaistPt.X = 0
        CbWaistPt.X = -gdBodyWidth

        ' Locate Midhip based on Hip measurements
        Locate(FSideHip, FMidHip, FHip, FMidHip)

        ' Locate MidCrotch
        Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)

        ' Add Grade amounts
        FMidCrotch.X = FMidCrotch.X + udtSetting.FCrotchWidth
        FMidCrotch.Y = FMidCrotch.Y + udtSetting.FCrotchHeight

        Locate(BSideHip, BMidHip, BHip, BMidHip)

        ' Locate MidCrotch
        Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)

    End Sub

#End Region

End Module
