''' <summary>
''' Appends sewing step names for closures, necklines and hems to the shared global list gsStepList,
''' choosing them from the style settings in udtStyle, udtSetting and udtStyleText. Each append
''' first increments giArrayCounter and then writes at that index, so the counter always holds the
''' last filled slot and the next append continues from there. Entries appear in the order the three
''' routines are called and in the order of the checks inside each, and that sets the order of the
''' steps.
''' </summary>
Module modGSHistoricNavigation
    Friend Sub GetGSHistoricClosures()
        ' UClosure 8 and 3 are handled directly, and any other value falls through to the BClosure
        ' check. A ZipperType of 2 skips the upper center seam step.
        Select Case udtStyle.UClosure
            Case 8 'Button Placket Finish
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Button Placket"
            Case 3 'Center Front Zipper
                If udtSetting.ZipperType <> 2 Then
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Upper Center Seams"
                End If
            Case Else 'Button Fly Finished at Front Opening
                Select Case udtStyle.BClosure
                    Case 1 'Full Button Fly
                        If udtSetting.ZipperType <> 2 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Upper Center Seams"
                        End If
                End Select
        End Select
        ' This runs after the Select, so the zipper step follows any center seam step. For
        ' example, UClosure 3 with ZipperType 1 yields "Sew Upper Center Seams" and then "Sew
        ' Insert Zipper".
        If ((udtStyle.UClosure = 3) Or (udtStyle.BClosure = 1)) Then
            giArrayCounter += 1
            gsStepList(giArrayCounter) = "Sew Insert Zipper"
        End If
        If udtStyle.UClosure = 15 Then
            giArrayCounter += 1
            gsStepList(giArrayCounter) = "Sew Clean Finish Front Opening"
        End If
        If udtStyle.BClosure = 2 Then
            giArrayCounter += 1
            gsStepList(giArrayCounter) = "Sew Neck Gusset"
        End If
        ' Unlined garments get the center seam step in place of the lacing step, and lined ones
        ' get lacing only when NeckFinish is not 1. None of these checks look at earlier entries,
        ' so a step name can appear twice.
        If ((udtStyle.UClosure = 17) Or (udtStyle.BClosure = 16)) Then 'Lacing Strip
            If udtStyle.Lining = 2 Then 'No lining
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Upper Center Seams"
            Else
                If udtStyle.NeckFinish <> 1 Then 'bound neckline
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Lace Closure"
                End If
            End If
        End If
        ' Same rule as for lacing: no lining adds the center seam step, and otherwise the hook
        ' step is added unless NeckFinish is 1.
        If ((udtStyle.UClosure = 18) Or (udtStyle.BClosure = 20)) Then 'Hook Closure
            If udtStyle.Lining = 2 Then ' No lining
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Upper Center Seams"
            Else
                If udtStyle.NeckFinish <> 1 Then
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Hook Closure"
                End If
            End If
        End If
    End Sub
    Friend Sub GetGSHistoricNecklines()

        ' NeckFinish values outside 0 through 3 add nothing, and 0 adds a step only when
        ' CollarStyle is also 0.
        Select Case udtStyle.NeckFinish
            Case 0 'Leave Raw Edge
                If udtStyle.CollarStyle = 0 Then
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Clean Finish Neckline"
                End If
            Case 1 'Bound
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Historic Neckline"
            Case 2 'Slit Neck Facing
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Slit Neck Facing"
            Case 3 'Bound Neck
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Bound Neckline"
        End Select
    End Sub
    Friend Sub GetGSHistoricHem()

        ' A hemline treatment takes precedence over the hem shape. HemShape 8, and any shape other
        ' than 1, add no hem step.
        If udtStyle.HemlineTreatment > 0 Then

            giArrayCounter += 1
            gsStepList(giArrayCounter) = "Sew Hemline Treatment"

        ElseIf udtStyle.HemShape <> 8 Then

            Select Case udtStyle.HemShape
                Case 1
                    ' Circle styles always get the clean finish hem. For any other style,
                    ' gbGSIsSeamHem chooses between the clean finish hem and the folded hem.
                    Select Case udtStyleText.LStyle
                        Case "Circle"
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                        Case Else
                            If gbGSIsSeamHem Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                            Else
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Folded Hem"
                            End If
                    End Select
            End Select
        End If

    End Sub
End Module
