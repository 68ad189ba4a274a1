' Builds the "number to cut" bullet lists for pockets, fitting slopers and hemlines by appending
' arrow items to a body text string passed by reference. Each method follows the same order:
' SetBulletListCounter with sColSpan opens a list, AppendBulletItemArrow adds items, and
' CreateBulletList closes it. Numeric selections in udtStyle decide whether a list is opened at
' all, and the text values in udtStyleText choose the wording. Option Compare Binary makes every
' Select Case on text case-sensitive, so a stored value must match a Case literal exactly or it
' falls to Case Else.
Option Compare Binary
Option Explicit On
Option Strict On

Imports DevExpress.XtraRichEdit.API.Native


Partial Module modGSWomenNumToCut

    ''' <summary>
    ''' Writes up to three groups into one list: general pockets in slots 1–4, flaps in slots 5–8,
    ''' and the single LPocket selection.
    ''' </summary>
    Friend Sub GetPocketsNumToCut(ByRef sBodyText As String)

        ' Holds the current slot's text and is reassigned on every pass of both loops, so no value
        ' carries over from one slot to the next.
        Dim Pocket As String = ""

        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or
        udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or
        udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or
        udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or
            udtStyle.LPocket > 0 Then

            ' Opens the list only when at least one of the nine selections is nonzero. The closing
            ' check at the end of the method tests the same nine fields, so the two conditions
            ' must be edited together to keep the open and close paired.
            Call SetBulletListCounter(sColSpan, sBodyText)
        End If

        ' The numeric check only gates the loop. Inside it, all four slots are visited and a slot
        ' is skipped only by its text, so a slot whose number is 0 is still listed unless its text
        ' is "No Pocket".
        If udtStyle.Pocket1 > 0 Or
        udtStyle.Pocket2 > 0 Or
        udtStyle.Pocket3 > 0 Or
            udtStyle.Pocket4 > 0 Then

            ' Maps the loop index to the matching text field, because the slots are separate
            ' fields rather than an array.
            For i As Integer = 1 To 4

                Select Case i
                    Case 1
                        Pocket = udtStyleText.Pocket1
                    Case 2
                        Pocket = udtStyleText.Pocket2
                    Case 3
                        Pocket = udtStyleText.Pocket3
                    Case 4
                        Pocket = udtStyleText.Pocket4
                End Select

                ' The comparison is exact and case-sensitive under Option Compare Binary.
                If Pocket = "No Pocket" Then
                    Continue For
                End If

                Select Case Pocket
                    Case "Gusset",
                        "Banded"

                        ' These two pocket styles are the only ones that produce two bullets: one
                        ' for the pocket and band, and one for an optional flap.
                        Call AppendBulletItemArrow("blue", Pocket & " Pocket: Cut number desired; Pocket Band: Cut same number as pocket", sBodyText)
                        Call AppendBulletItemArrow("blue", Pocket & " Pocket Flap - Optional: Cut number desired", sBodyText)

                    Case "Gathered"

                        Call AppendBulletItemArrow("blue", Pocket & " Pocket: Cut number desired; Pocket Lining: Cut same number as pocket", sBodyText)

                    Case "Zip Patch"

                        Call AppendBulletItemArrow("blue", Pocket & " Pocket: Cut number desired; Pocket Facing: Cut same number as pocket", sBodyText)

                    Case "Patch",
                        "Chevron",
                        "Pleated",
                        "Tucked",
                        "Bellows",
                        "Accordion",
                        "Box",
                        "Jeans",
                        "Cargo"

                        Call AppendBulletItemArrow("blue", Pocket & " Pocket: Cut number desired", sBodyText)

                    Case "Hoodie"

                        ' The Hoodie count depends on the closure code. A UClosure of 0 or 5 gives
                        ' a single piece cut on the fold, and any other code, for example 3, gives
                        ' two pieces.
                        Select Case udtStyle.UClosure
                            Case 0, 5
                                Call AppendBulletItemArrow("blue", Pocket & " Pocket: Cut 1 on fold; Facing: Cut 1 on fold, if a lined pocket is desired", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", Pocket & " Pocket: Cut 2; Facing: Cut 2, if a lined pocket is desired", sBodyText)
                        End Select

                    ' Any pocket text not listed above gets the facing and interfacing wording, so
                    ' a new pocket name lands here unless a Case is added for it.
                    Case Else

                        Call AppendBulletItemArrow("blue", Pocket & " Pocket: Cut number desired; Facing: cut same number as pockets; Interfacing: Cut same number as pockets, if desired", sBodyText)
                End Select

            Next i

        End If

        If udtStyle.Pocket5 > 0 Or
        udtStyle.Pocket6 > 0 Or
        udtStyle.Pocket7 > 0 Or
            udtStyle.Pocket8 > 0 Then

            For i As Integer = 5 To 8

                Select Case i
                    Case 5
                        Pocket = udtStyleText.Pocket5
                    Case 6
                        Pocket = udtStyleText.Pocket6
                    Case 7
                        Pocket = udtStyleText.Pocket7
                    Case 8
                        Pocket = udtStyleText.Pocket8
                End Select

                ' Flap slots are skipped by the text "No Flap", in the same way as the pocket
                ' slots.
                If Pocket = "No Flap" Then
                    Continue For
                End If

                ' Every flap gets the same wording, prefixed with that slot's own text.
                Call AppendBulletItemArrow("blue", Pocket & " Flap: Cut number desired; Facing: cut same number as pockets; Interfacing: Cut same number as pockets, if desired", sBodyText)

            Next i

        End If

        If udtStyle.LPocket > 0 Then

            ' LPocket is a single selection, so it adds at most one bullet.
            Select Case udtStyleText.LPocket

                Case "Zip Pouch",
                    "Inset"

                    Call AppendBulletItemArrow("blue", udtStyleText.LPocket & " Pocket: Cut 2 for each number of pockets desired", sBodyText)

                Case "Welt"

                    Call AppendBulletItemArrow("blue", udtStyleText.LPocket & " Welt: Cut number desired; Pocket Bag: Cut same number as welt", sBodyText)

                Case "Front Hip"

                    Call AppendBulletItemArrow("blue", udtStyleText.LPocket & " Pocket: Cut 2; Facing: Cut 2 if lined pocket is desired", sBodyText)

                Case "Slash"

                    Call AppendBulletItemArrow("blue", udtStyleText.LPocket & " Pocket Bag: Cut 4; Welt: Cut 2; Interfacing: Cut 2", sBodyText)

                Case "Inseam"

                    Call AppendBulletItemArrow("blue", udtStyleText.LPocket & " Pocket: Cut 4", sBodyText)

                Case "Control",
                    "Trouser",
                    "Scoop",
                    "Western",
                    "Jeans"

                    Call AppendBulletItemArrow("blue", udtStyleText.LPocket & " Pocket: Cut 2; Pocket Bag: Cut 2", sBodyText)

                ' An unmatched LPocket text adds nothing. If no other slot produced items, the
                ' opened list is closed with no entries.
                Case Else

            End Select

        End If

        If udtStyle.Pocket1 > 0 Or
        udtStyle.Pocket2 > 0 Or
        udtStyle.Pocket3 > 0 Or
        udtStyle.Pocket4 > 0 Or
        udtStyle.Pocket5 > 0 Or
        udtStyle.Pocket6 > 0 Or
        udtStyle.Pocket7 > 0 Or
        udtStyle.Pocket8 > 0 Or
            udtStyle.LPocket > 0 Then

            ' Closes the list opened at the top of the method, under the identical condition.
            Call CreateBulletList(sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Unlike the other methods, this one opens and closes a list unconditionally. A UStyle that
    ''' matches no Case leaves an empty list between the two calls.
    ''' </summary>
    Friend Sub GetPMBSlopersNumToCut(ByRef sBodyText As String)

        Call SetBulletListCounter(sColSpan, sBodyText)

        ' Chooses the fixed piece set by the exact style text. Each Case writes literal counts
        ' with no dependence on other style fields.
        Select Case udtStyleText.UStyle

            Case "Fitting Dress",
                "Fitting Top"

                Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Sleeve: Cut 2", sBodyText)

            Case "Bodice Sloper"

                Call AppendBulletItemArrow("blue", "Bodice Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Bodice Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Bodice Sleeve: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)

            Case "Strapless Fitting Dress"

                Call AppendBulletItemArrow("blue", "Strapless Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Strapless Side Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Strapless Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Strapless Side Back: Cut 2", sBodyText)

            Case "Fitting Pants"

                Call AppendBulletItemArrow("blue", "Pants Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Pants Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Pants Waistband: Cut 1", sBodyText)

            Case "Fitting Skirt"

                Call AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Waistband: Cut 1", sBodyText)

            Case Else

        End Select

        Call CreateBulletList(sBodyText)

    End Sub

    ''' <summary>
    ''' Branches on giGarmentType. Codes 5 and 6 read the numeric PantsHemline, and every other code
    ''' reads the text HemlineTreatment.
    ''' </summary>
    Friend Sub GetHemlinesNumToCut(ByRef sBodyText As String)

        Dim sHemlineTreatment As String

        Select Case giGarmentType

            Case 5, 6

                ' A PantsHemline of 0 means none, so no list is opened.
                If udtStyle.PantsHemline > 0 Then

                    Call SetBulletListCounter(sColSpan, sBodyText)

                    ' Matches numeric codes rather than text. Codes 1 and 5, and any code above
                    ' 11, match no Case, which leaves an opened but empty list.
                    Select Case udtStyle.PantsHemline

                        Case 2, 4, 6, 10, 11

                            Call AppendBulletItemArrow("blue", udtStyleText.PantsHemline & " Hemline: Cut 2", sBodyText)

                        Case 3

                            Call AppendBulletItemArrow("blue", udtStyleText.PantsHemline & " Hemline: Cut Number Desired", sBodyText)

                        ' Produces the same wording as code 3; it is kept as a separate Case.
                        Case 7, 8, 9

                            Call AppendBulletItemArrow("blue", udtStyleText.PantsHemline & " Hemline: Cut Number Desired", sBodyText)

                    End Select

                    Call CreateBulletList(sBodyText)

                End If

            Case Else

                ' A treatment value of 0 means none, so no list is opened.
                If udtStyle.HemlineTreatment > 0 Then

                    Call SetBulletListCounter(sColSpan, sBodyText)

                    sHemlineTreatment = udtStyleText.HemlineTreatment

                    Select Case sHemlineTreatment

                        Case "Ruffle"

                            Call AppendBulletItemArrow("blue", udtStyleText.HemlineTreatment & " Hemline: Cut 4 or Cut 2 on fold", sBodyText)

                        Case "Flounce"

                            Call AppendBulletItemArrow("blue", udtStyleText.HemlineTreatment & " Hemline: Cut 1", sBodyText)

                        Case "Graduated"

                            Call AppendBulletItemArrow("blue", udtStyleText.HemlineTreatment & " Hemline: Cut 1", sBodyText)

                        Case "Scallops",
                             "Points",
                             "Handkerchief"

                            Call AppendBulletItemArrow("blue", udtStyleText.HemlineTreatment & " Hemline: Cut Number Desired", sBodyText)

                        Case "Godets"

                            ' This is the only branch that prefixes the bullet with GodetStyle
                            ' instead of the treatment text.
                            Call AppendBulletItemArrow("blue", udtStyleText.GodetStyle & " Godet: Cut Desired Number", sBodyText)

                        Case "Ribbing"

                            Call AppendBulletItemArrow("blue", udtStyleText.HemlineTreatment & " Hemline: Cut 2", sBodyText)

                        Case "Pleats"

                            Call AppendBulletItemArrow("blue", udtStyleText.HemlineTreatment & " Hemline: Cut 2", sBodyText)

                        ' An unmatched treatment text adds no item, but the list opened above is
                        ' still closed below.
                        Case Else

                    End Select

                    ' Closes the list only inside the branch that opened it, which keeps the open
                    ' and close calls paired.
                    Call CreateBulletList(sBodyText)

                End If

        End Select

    End Sub

End Module
