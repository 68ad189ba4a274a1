''' <summary>
''' Decides for the current garment whether the front and back pieces get darts, princess seams,
''' both or neither, and returns each choice through four ByRef Boolean flags. Every routine first
''' clears all four flags. It then sets them from numeric dart, waist and length codes in udtStyle,
''' style names in udtStyleText, the body type in udtGlobal and the garment type in giGarmentType,
''' which are read as shared state and must be filled before a call. The upper, lower and historic
''' variants each apply a base table of codes and then style-name overrides, and later Select blocks
''' can undo what earlier ones set.
''' </summary>
Module modGSSettings

    ''' <summary>
    ''' Front flags come from FDarts and back flags from BDarts. Codes FDarts 1 to 3 and BDarts 5, 6
    ''' and 100 turn on the princess flag and add darts only when the matching torso-dart count is
    ''' above zero. Any other code gives darts on that count test alone, so FDarts 0 with
    ''' NumFTorsoDarts 2 yields darts without a princess seam.
    ''' </summary>
    Friend Sub SetTMUpperDarts(ByRef bMakeDarts As Boolean, _
                               ByRef bMakePrincess As Boolean, _
                               ByRef bBMakeDarts As Boolean, _
                               ByRef bBMakePrincess As Boolean)

        ' The flags are ByRef, so clearing them here keeps a caller's earlier values from leaking
        ' into any code that no case below matches.
        bMakeDarts = False
        bBMakeDarts = False
        bMakePrincess = False
        bBMakePrincess = False

        'set check fronts
        Select Case udtStyle.FDarts
            Case 1, 2, 3
                bMakePrincess = True
                If udtStyle.NumFTorsoDarts > 0 Then bMakeDarts = True
            Case Else
                If udtStyle.NumFTorsoDarts > 0 Then bMakeDarts = True
        End Select

        'check backs
        Select Case udtStyle.BDarts
            ' Select Case runs only the first Case that matches, so BActionPleat is tested before
            ' 1 to 4, but both branches give back darts anyway.
            Case modConstants.BActionPleat
                bBMakeDarts = True
            Case 1, 2, 4, 3
                bBMakeDarts = True
            Case 5, 6, 100
                bBMakePrincess = True
                If udtStyle.NumBTorsoDarts > 0 Then bBMakeDarts = True

            Case Else
                If udtStyle.NumBTorsoDarts > 0 Then bBMakeDarts = True
        End Select

        ' This override runs after the code tables and touches only the front flags. For example,
        ' Panel forces darts even when NumFTorsoDarts is 0, while the back flags keep whatever
        ' BDarts produced.
        Select Case udtStyleText.UStyle
            Case "Panel", "Blazer", "Panel Shirt"
                bMakeDarts = True        'make darts
                bMakePrincess = False    'don't make princess
            Case "Box", "Cape", "Hooded Wrap", "Bolero"
                bMakeDarts = False        'don't make darts
                bMakePrincess = False   'don't make princess
        End Select

    End Sub
    ''' <summary>
    ''' Works in three passes whose order matters: the code tables, then the style-name exceptions,
    ''' then the full-pattern princess rule, with each pass able to overwrite the one before.
    ''' </summary>
    Friend Sub SetUpperDarts(ByRef bMakeDarts As Boolean, _
                             ByRef bMakePrincess As Boolean, _
                             ByRef bBMakeDarts As Boolean, _
                             ByRef bBMakePrincess As Boolean)

        bMakeDarts = False
        bBMakeDarts = False
        bMakePrincess = False
        bBMakePrincess = False

        'set check fronts
        Select Case udtStyle.FDarts
            Case 0
                If udtStyle.NumFTorsoDarts > 0 Then
                    bMakeDarts = True
                End If
            Case 1, 2, 3, 4, 5, 6, 7, 14, 15, 16
                bMakeDarts = True
            ' Princess codes need more than one torso dart before plain darts are added too.
            ' FDarts 8 with NumFTorsoDarts 1 gives a princess seam only, and with 2 it gives both.
            Case 8, 9, 12, 13, 100
                bMakePrincess = True
                If udtStyle.NumFTorsoDarts > 1 Then
                    bMakeDarts = True
                End If
            ' Codes 10 and 11, like any unlisted code, leave both front flags False.
            Case 10
            Case 11
        End Select
        'check backs
        Select Case udtStyle.BDarts
            Case 0
                If udtStyle.NumBTorsoDarts > 0 Then
                    bBMakeDarts = True
                End If
            ' Unlike the front table, code 100 here gives back darts rather than a princess seam.
            Case 1, 2, 4, 3, modConstants.BActionPleat, 100
                bBMakeDarts = True
            Case 5, 6, 7, 8
                bBMakePrincess = True
                If udtStyle.NumBTorsoDarts > 1 Then
                    bBMakeDarts = True
                End If
        End Select
        'Now style exceptions
        Select Case udtStyleText.UStyle
            ' These names override the tables whatever the codes are. Strapless always ends with
            ' princess seams and no darts on both sides, and Shirtwaist or Classic Empire add
            ' darts only when BodyType is 0.
            Case "Twist"
                bMakeDarts = False
            Case "Tank"
                bMakeDarts = False
                bBMakeDarts = False
            Case "Strapless"
                bMakeDarts = False
                bBMakeDarts = False
                bMakePrincess = True
                bBMakePrincess = True
            Case "Shirtwaist", "Classic Empire"
                If udtGlobal.BodyType = 0 Then
                    bMakeDarts = True
                    bBMakeDarts = True
                End If
        End Select
        'if full pattern make princess seams
        If udtGlobal.BodyType = 1 Then  'full pattern
            Select Case udtStyle.FDarts
                Case 1, 2, 3, 4
                    bMakePrincess = True
                    If udtStyle.NumFTorsoDarts > 1 Then
                        bMakeDarts = True
                    End If
            End Select
            Select Case udtStyle.BDarts
                Case 5, 6
                    bBMakePrincess = True
                    If udtStyle.NumBTorsoDarts > 1 Then
                        bBMakeDarts = True
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Chooses lower-body darts or princess seams first by giGarmentType and then by the lower
    ''' style name. It applies one final hemline rule that runs across every garment type.
    ''' </summary>
    Friend Sub SetLowerDarts(ByRef bMakeLowerDarts As Boolean, _
                             ByRef bMakeLowerPrincess As Boolean, _
                             ByRef bBMakeLowerDarts As Boolean, _
                             ByRef bBMakeLowerPrincess As Boolean)

        bMakeLowerDarts = False
        bBMakeLowerDarts = False
        bMakeLowerPrincess = False
        bBMakeLowerPrincess = False

        ' Garment types 4 and 7, and any type not listed, leave all four flags False.
        Select Case giGarmentType
            Case 3, 5, 20
                Select Case udtStyleText.LStyle
                    Case "A-Line", "Classic", "Culottes", "Flounced", "Pleated", "Scarf Hem", "Trouser Pleats", "Wrap", "Yoked", "Bubble"
                        ' Only lengths 1 to 3 allow lower darts, and each side follows its own
                        ' waist-dart count. For example, NumFWaistDarts 2 with NumBWaistDarts 0
                        ' gives front darts only.
                        Select Case udtStyle.ULength
                            Case 1, 2, 3 'mini,knee, yoked
                                If udtStyle.NumFWaistDarts > 0 Then bMakeLowerDarts = True
                                If udtStyle.NumBWaistDarts > 0 Then bBMakeLowerDarts = True
                        End Select
                    Case "Inset Hem"
                        ' A back-panel inset puts a princess seam on the front and darts on the
                        ' back; any other inset value gives plain darts on both sides.
                        If udtStyleText.InsetPleats = "Back Panel" Then
                            bMakeLowerPrincess = True
                            bBMakeLowerDarts = True
                        Else
                            bMakeLowerDarts = True
                            bBMakeLowerDarts = True
                        End If
                    Case "Princess"
                        Select Case udtStyle.ULength
                            Case 1, 2, 3 'mini,knee, yoked
                                bMakeLowerPrincess = True
                                bBMakeLowerPrincess = True
                        End Select
                End Select
            Case 6
                Select Case udtStyleText.LStyle
                    Case "Contoured"
                        bMakeLowerDarts = True
                        bBMakeLowerPrincess = True
                    Case "Princess", "Side Panel", "12 Gore"
                        bMakeLowerPrincess = True
                        bBMakeLowerPrincess = True
                    Case "Sailor"
                        bMakeLowerPrincess = True
                        bBMakeLowerDarts = True
                    Case "Trouser Pleats"
                        bMakeLowerDarts = True
                        bBMakeLowerDarts = True
                    Case "Classic", "Convertible", "No Sideseam", "Boyfriend", "No Ss Boyfriend", "Culottes", "Fitting Pants"
                        ' LWaist chooses which sides get darts, and LDarts 100 switches both sides
                        ' to princess seams instead. For example, LWaist 4 with LDarts 0 gives
                        ' front darts only, LWaist 7 gives back darts only, and LWaist values not
                        ' listed, such as 2, leave every flag False.
                        Select Case udtStyle.LWaist
                            Case 7
                                Select Case udtStyle.LDarts
                                    Case 100  'princess
                                        bMakeLowerPrincess = True
                                        bBMakeLowerPrincess = True
                                    Case Else
                                        bMakeLowerDarts = False
                                        bBMakeLowerDarts = True
                                End Select
                            Case 4 'shape in
                                Select Case udtStyle.LDarts
                                    Case 100  'princess
                                        bMakeLowerPrincess = True
                                        bBMakeLowerPrincess = True
                                    Case Else
                                        bMakeLowerDarts = True
                                        bBMakeLowerDarts = False
                                End Select
                            Case 1, 5, 6, 8, 11
                                Select Case udtStyle.LDarts
                                    Case 100  'princess
                                        bMakeLowerPrincess = True
                                        bBMakeLowerPrincess = True
                                    Case Else
                                        bMakeLowerDarts = True
                                        bBMakeLowerDarts = True
                                End Select
                            Case 9
                                bBMakeLowerDarts = False
                                bMakeLowerDarts = False
                        End Select
                End Select
            Case 8
                Select Case udtStyleText.LStyle
                    Case "Classic", "A-Line", "Flounced", "Peplum", "Wrap"
                        ' Same waist rules as type 6 but without the princess switch. Here LWaist
                        ' 3, like Gathered, turns darts off on both sides.
                        Select Case udtStyle.LWaist
                            Case 7
                                bMakeLowerDarts = False 'NONE
                                bBMakeLowerDarts = True   'BACK ONLY
                            Case 4
                                bMakeLowerDarts = True   'FRONT ONLY
                                bBMakeLowerDarts = False  'NONE
                            Case 1, 2, 5, 6, 8, 11
                                bMakeLowerDarts = True
                                bBMakeLowerDarts = True
                            Case 3
                                bBMakeLowerDarts = False
                                bMakeLowerDarts = False
                        End Select
                    Case "Gored"
                        bMakeLowerPrincess = True
                        bBMakeLowerPrincess = True
                    Case "Gathered"
                        bBMakeLowerDarts = False
                        bMakeLowerDarts = False
                End Select
            Case 4 ' Robe
            Case 7 ' Dance
        End Select
        'if not straight don't show side front in 8
        If udtStyle.HemlineSweep = 2 Then
            If udtStyleText.LStyle <> "A-Line" Then
                bBMakeLowerDarts = False
                bMakeLowerDarts = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks only at the upper style name; any name not listed ends with all four flags False.
    ''' </summary>
    Friend Sub SetHistoricUpperDarts(ByRef bMakeDarts As Boolean, _
                                     ByRef bMakePrincess As Boolean, _
                                     ByRef bBMakeDarts As Boolean, _
                                     ByRef bBMakePrincess As Boolean)

        bMakeDarts = False      'inactive
        bBMakeDarts = False
        bMakePrincess = False   'don't make princess
        bBMakePrincess = False  'don't make princess

        'set checkfronts
        Select Case udtStyleText.UStyle
            Case "19th Late Gown"
                bMakePrincess = True
                bBMakePrincess = True
            Case "19th Mid Gown 1"
                bMakeDarts = True
                bMakePrincess = True
            Case "17th Early Gown 2", "17th Mid Gown"
                bBMakePrincess = True
            Case "15th Late Gown", "16th Early Gown", "16th Late Gown"
                bMakeDarts = True
            Case "16th Mid Gown", "19th Mid Gown 2"
                bMakePrincess = True

            Case "15th Kirtle"
                bMakePrincess = True
                bBMakePrincess = True
            Case "Combination"
                bMakeDarts = True
        End Select
    End Sub
    ''' <summary>
    ''' Keys on udtStyleText.UStyle rather than LStyle, so only the Petticoat Bustle upper style
    ''' turns on lower darts, front and back, and every other case leaves all flags False.
    ''' </summary>
    Friend Sub SetHistoricLowerDarts(ByRef bMakeLowerDarts As Boolean, _
                                     ByRef bMakeLowerPrincess As Boolean, _
                                     ByRef bBMakeLowerDarts As Boolean, _
                                     ByRef bBMakeLowerPrincess As Boolean)

        bMakeLowerDarts = False     'inactive
        bBMakeLowerDarts = False
        bMakeLowerPrincess = False  'don't make princess
        bBMakeLowerPrincess = False 'don't make princess

        'set check fronts
        Select Case udtStyleText.UStyle
            Case "Petticoat Bustle"
                bMakeLowerDarts = True
                bBMakeLowerDarts = True
        End Select

    End Sub

End Module
