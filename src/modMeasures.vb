' Moves body measurements between the measurement form and the shared udtMeas record, dividing by
' udtGlobal.dUnits on the way in and multiplying on the way out. The record therefore holds
' base-unit numbers, while the text boxes show display units. giGarmentType picks which txtMeasure
' boxes take part everywhere: type 6 uses boxes 5–8, type 8 uses 5, 6 and 8, and every other type
' uses all nine, plus the bra cup for female body types. Range checks warn about the box named by
' giMeasIndex, and completeness checks test either the raw box text or the stored record.
' OpenMeasurementChart and ClearChart reset the record and the form, and the stretch routines turn
' stretch-type codes into multipliers held in udtSetting.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Imports System.IO

''' <summary>
''' Every member works on globals held outside this module (udtMeas, udtSetting, udtGlobal,
''' giGarmentType, giMeasIndex, txtMeasure and the combos), so none take parameters and results
''' arrive as side effects on that shared state.
''' </summary>
Module modMeasures

    ''' <summary>
    ''' Copies the form into udtMeas, dividing each box by dUnits so the record holds base-unit
    ''' numbers; if dUnits were 2, a box showing 60 would store 30. SetMeasures does the reverse, so
    ''' values survive a Get then Set round trip on the boxes a garment type uses.
    ''' </summary>
    Friend Sub GetMeasures()
        '*****************************************************
        'Purpose: Sets Measures UDT
        'Inputs: None
        'Outputs: None
        '*****************************************************

        Try

            With udtMeas
                udtMeas.ChartName = Trim(frmMeasure.txtName.Text)
                ' The garment type decides which boxes are read. Fields of udtMeas that the chosen
                ' branch doesn't assign keep whatever they held before, so a type 8 chart can
                ' still carry an older CrotchLength.
                Select Case giGarmentType
                    Case 6          'Bermuda Shorts, Capri Pants, Pants, Panties, Thongs
                        ' CDbl throws on an empty or non-numeric box; the Catch below then reports
                        ' it, and every later assignment in this method is skipped, Notes
                        ' included, leaving udtMeas partly updated.
                        .WaistCir = CDbl(txtMeasure(5).Text) / udtGlobal.dUnits                                   '1
                        .HipCir = CDbl(txtMeasure(6).Text) / udtGlobal.dUnits                                     '2
                        .CrotchLength = CDbl(txtMeasure(7).Text) / udtGlobal.dUnits                               'm
                        .Height = CDbl(txtMeasure(8).Text) / udtGlobal.dUnits                                     'h
                    ' Type 8 reads waist, hip and height only; box 7 is ignored here and in the
                    ' checks that follow for this type.
                    Case 8
                        .WaistCir = CDbl(txtMeasure(5).Text) / udtGlobal.dUnits                                   '1
                        .HipCir = CDbl(txtMeasure(6).Text) / udtGlobal.dUnits                                     '2
                        .Height = CDbl(txtMeasure(8).Text) / udtGlobal.dUnits                                     'h
                    Case Else
                        ' Box 4 is read after box 7 here, but each field comes from its own fixed
                        ' index, so the order of these lines changes nothing except which fields
                        ' are already set if a later CDbl fails.
                        .ChestCir = CDbl(txtMeasure(0).Text) / udtGlobal.dUnits                                   '0
                        .Cb = CDbl(txtMeasure(1).Text) / udtGlobal.dUnits                                         '0
                        .BWidth = CDbl(txtMeasure(2).Text) / udtGlobal.dUnits                                     '0
                        .NeckCir = CDbl(txtMeasure(3).Text) / udtGlobal.dUnits                                    '0
                        .WaistCir = CDbl(txtMeasure(5).Text) / udtGlobal.dUnits                                   '1
                        .HipCir = CDbl(txtMeasure(6).Text) / udtGlobal.dUnits                                     '2
                        .CrotchLength = CDbl(txtMeasure(7).Text) / udtGlobal.dUnits                               'm
                        .Bicep = CDbl(txtMeasure(4).Text) / udtGlobal.dUnits                                      '4
                        .Height = CDbl(txtMeasure(8).Text) / udtGlobal.dUnits                                     'h
                        ' The cup size is read only for the female body type; for other body types
                        ' BraCupSize keeps its earlier value.
                        If udtGlobal.BodyType = BodyTypes.Female Then
                            .BraCupSize = Trim(cmbBraSize.Text)                                                   'k
                        End If
                End Select
                ' Reached only when every conversion above succeeded, because a failed CDbl jumps
                ' straight to the Catch.
                .Notes = Trim(frmMeasure.rtfNotes.Text)
            End With

        Catch ex As Exception
            ' The method name comes from reflection and is passed with the exception to
            ' GeneralError; the exception is not rethrown, so the caller carries on as if the read
            ' had finished.
            Dim mname As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(mname, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes udtMeas back to the form, multiplying by dUnits; a stored 30 with dUnits 2 shows as
    ''' 60. ToString writes the product without rounding, unlike the ease combos in
    ''' GetStretchReduction, which round to one decimal.
    ''' </summary>
    Friend Sub SetMeasures()
        '*****************************************************
        'Purpose: Sets Measurement Form
        'Inputs: None
        'Outputs: None
        '*****************************************************
        Try

            ' Uses the same garment branches as GetMeasures, so boxes the current type doesn't use
            ' keep whatever text they already show.
            Select Case giGarmentType
                Case 6      'Bermuda Shorts, Capri Pants, Pants, Panties, Thongs
                    txtMeasure(5).Text = (udtMeas.WaistCir * udtGlobal.dUnits).ToString()                      '1
                    txtMeasure(6).Text = (udtMeas.HipCir * udtGlobal.dUnits).ToString()                        '' 2
                    txtMeasure(7).Text = (udtMeas.CrotchLength * udtGlobal.dUnits).ToString()                  '' m
                    txtMeasure(8).Text = (udtMeas.Height * udtGlobal.dUnits).ToString()                        '' h
                Case 8
                    txtMeasure(5).Text = (udtMeas.WaistCir * udtGlobal.dUnits).ToString()                                  '1
                    txtMeasure(6).Text = (udtMeas.HipCir * udtGlobal.dUnits).ToString()                                    '2
                    txtMeasure(8).Text = (udtMeas.Height * udtGlobal.dUnits).ToString()                                    'h
                Case Else
                    ' Boxes are filled in index order except bicep (box 4), which is written after
                    ' height; each box still gets only its own field.
                    txtMeasure(0).Text = (udtMeas.ChestCir * udtGlobal.dUnits).ToString()                                  '0
                    txtMeasure(1).Text = (udtMeas.Cb * udtGlobal.dUnits).ToString()                                        '0
                    txtMeasure(2).Text = (udtMeas.BWidth * udtGlobal.dUnits).ToString()                                    '0
                    txtMeasure(3).Text = (udtMeas.NeckCir * udtGlobal.dUnits).ToString()                                   '0
                    txtMeasure(5).Text = (udtMeas.WaistCir * udtGlobal.dUnits).ToString()                                  '1
                    txtMeasure(6).Text = (udtMeas.HipCir * udtGlobal.dUnits).ToString()                                    '2
                    txtMeasure(7).Text = (udtMeas.CrotchLength * udtGlobal.dUnits).ToString()                              'm
                    txtMeasure(8).Text = (udtMeas.Height * udtGlobal.dUnits).ToString()                                    'h
                    txtMeasure(4).Text = (udtMeas.Bicep * udtGlobal.dUnits).ToString()                                     '4
                    ' The cup combo is written only for the female body type, matching the
                    ' condition under which GetMeasures reads it back.
                    If udtGlobal.BodyType = BodyTypes.Female Then
                        cmbBraSize.Text = udtMeas.BraCupSize
                    End If
            End Select

            ' The name and notes are written to the form even if a conversion above fails, because
            ' they come after the Select.
            frmMeasure.txtName.Text = udtMeas.ChartName
            frmMeasure.rtfNotes.Text = udtMeas.Notes

        Catch ex As Exception
            ' Failures are reported through GeneralError and swallowed, as in GetMeasures.
            Dim mname As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(mname, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Checks only the one box named by giMeasIndex, not the whole form. Limits are written as
    ''' base-unit numbers and scaled by dUnits to match the display-unit text, so with dUnits 2 a
    ''' waist between 40 and 160 passes. There is no Try here, so non-numeric text makes CDbl throw
    ''' to the caller. An out-of-range value only raises a warning; the box is left as typed and
    ''' nothing is returned.
    ''' </summary>
    Friend Sub CheckWomenMeasurementInput()
        '*****************************************************
        'Purpose: Checks that measurement input data is within
        'a certain range for the WOMEN's Blouse, Skirt, Jacket, Dress 
        'pattern.  If not, warning is displayed.
        'Inputs: None
        'Outputs: None
        '*****************************************************
        Dim smsg As String
        ' The same warning text is used for every field, so it does not name the measurement that
        ' failed.
        smsg = "The measurement entered is likely incorrect.  Please check and re-enter."

        ' An index with no Case in the chosen branch, such as 0 under garment type 6, is not
        ' checked at all.
        Select Case giGarmentType
            Case 6
                Select Case giMeasIndex
                    Case 5      ' 'waist'; expected range 20 - 80
                        ' Values are compared as Double without rounding, so an entry just past
                        ' a limit raises a warning. For example, with dUnits 1, a waist of 80.4
                        ' is out of range.
                        If CDbl(txtMeasure(5).Text) < (20 * udtGlobal.dUnits) Or CDbl(txtMeasure(5).Text) > (80 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    ' Comparisons use strict < and >, so the limits themselves pass: with dUnits
                    ' 1, a hip of exactly 28 or 80 raises no warning, while 27.9 does.
                    Case 6      ' 'hip'; expected range 28 - 80
                        If CDbl(txtMeasure(6).Text) < (28 * udtGlobal.dUnits) Or CDbl(txtMeasure(6).Text) > (80 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 7      ' 'crotch length'; expected range 15 - 35
                        If CDbl(txtMeasure(7).Text) < (15 * udtGlobal.dUnits) Or CDbl(txtMeasure(7).Text) > (35 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 8      ' 'height'; expected range 30 - 75 
                        ' Height for these garments passes from 30 to 75 scaled by dUnits; with
                        ' dUnits 1, 29 warns and 75 passes.
                        If CDbl(txtMeasure(8).Text) < (30 * udtGlobal.dUnits) Or CDbl(txtMeasure(8).Text) > (75 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                End Select
            ' Garment type 8 has no crotch-length case, matching GetMeasures, which does not read
            ' box 7 for this type.
            Case 8
                Select Case giMeasIndex
                    Case 5      ' 'waist'; expected range 20 - 80
                        If CDbl(txtMeasure(5).Text) < (20 * udtGlobal.dUnits) Or CDbl(txtMeasure(5).Text) > (80 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 6      ' 'hip'; expected range 28 - 80
                        If CDbl(txtMeasure(6).Text) < (28 * udtGlobal.dUnits) Or CDbl(txtMeasure(6).Text) > (80 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 8      ' 'height'; expected range 30 - 75 
                        If CDbl(txtMeasure(8).Text) < (30 * udtGlobal.dUnits) Or CDbl(txtMeasure(8).Text) > (75 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                End Select
            Case Else
                Select Case giMeasIndex
                    ' Chest, hip and waist share broad limits, while cb, back width and neck are
                    ' held to 10–20; with dUnits 1, a neck of 21 warns.
                    Case 0      ' 'chest'; expected range 28 - 80
                        If CDbl(txtMeasure(0).Text) < (28 * udtGlobal.dUnits) Or CDbl(txtMeasure(0).Text) > (80 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 1      ' 'cb'; expected range 10 - 20
                        If CDbl(txtMeasure(1).Text) < (10 * udtGlobal.dUnits) Or CDbl(txtMeasure(1).Text) > (20 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 2      ' 'back width'; expected range 10 - 20
                        If CDbl(txtMeasure(2).Text) < (10 * udtGlobal.dUnits) Or CDbl(txtMeasure(2).Text) > (20 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 3      ' 'neck'; expected range 10 - 20
                        If CDbl(txtMeasure(3).Text) < (10 * udtGlobal.dUnits) Or CDbl(txtMeasure(3).Text) > (20 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 5      ' 'waist'; expected range 20 - 80
                        If CDbl(txtMeasure(5).Text) < (20 * udtGlobal.dUnits) Or CDbl(txtMeasure(5).Text) > (80 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 6      ' 'hip'; expected range 28 - 80
                        If CDbl(txtMeasure(6).Text) < (28 * udtGlobal.dUnits) Or CDbl(txtMeasure(6).Text) > (80 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 7      ' 'crotch length'; expected range 15 - 35
                        If CDbl(txtMeasure(7).Text) < (15 * udtGlobal.dUnits) Or CDbl(txtMeasure(7).Text) > (35 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 8      ' 'height'; expected range 30 - 75 
                        If CDbl(txtMeasure(8).Text) < (30 * udtGlobal.dUnits) Or CDbl(txtMeasure(8).Text) > (75 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    ' Bicep (index 4) appears last, but Case order does not matter because
                    ' giMeasIndex matches one Case at most.
                    Case 4      ' 'bicep'; expected range 8 - 25
                        If CDbl(txtMeasure(4).Text) < (8 * udtGlobal.dUnits) Or CDbl(txtMeasure(4).Text) > (25 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Uses the same limits as the women's check for every shared field. The difference is that
    ''' there is no separate type 8 branch, so garment type 8 falls into Case Else here, where all
    ''' nine indexes, crotch length included, can be checked.
    ''' </summary>
    Friend Sub CheckMenMeasurementInput()
        '*****************************************************
        'Purpose: Checks that measurement input data is within
        'a certain range for the MEN's Shirt.  If not, 
        'warning is displayed.
        'Inputs: None
        'Outputs: None
        '*****************************************************
        Dim smsg As String
        smsg = "The measurement entered is likely incorrect.  Please check and re-enter."
        ' Garment type 6 checks the four lower-body boxes; every other type, 8 included, uses the
        ' full list below.
        Select Case giGarmentType
            Case 6
                Select Case giMeasIndex
                    Case 5      ' 'waist'; expected range 20 - 80
                        ' As in the women's check, values are compared as Double without
                        ' rounding, so 80.4 with dUnits 1 is out of range.
                        If CDbl(txtMeasure(5).Text) < (20 * udtGlobal.dUnits) Or CDbl(txtMeasure(5).Text) > (80 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 6      ' 'hip'; expected range 28 - 80
                        If CDbl(txtMeasure(6).Text) < (28 * udtGlobal.dUnits) Or CDbl(txtMeasure(6).Text) > (80 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 7      ' 'crotch length'; expected range 15 - 35
                        If CDbl(txtMeasure(7).Text) < (15 * udtGlobal.dUnits) Or CDbl(txtMeasure(7).Text) > (35 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 8      ' 'height'; expected range 30 - 75 
                        If CDbl(txtMeasure(8).Text) < (30 * udtGlobal.dUnits) Or CDbl(txtMeasure(8).Text) > (75 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                End Select
            Case Else
                Select Case giMeasIndex
                    Case 0      ' 'chest'; expected range 28 - 80
                        ' With dUnits 1, a chest of 27.5 warns and 28 passes, because the lower
                        ' bound uses a strict less-than.
                        If CDbl(txtMeasure(0).Text) < (28 * udtGlobal.dUnits) Or CDbl(txtMeasure(0).Text) > (80 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 1      ' 'cb'; expected range 10 - 20
                        If CDbl(txtMeasure(1).Text) < (10 * udtGlobal.dUnits) Or CDbl(txtMeasure(1).Text) > (20 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 2      ' 'back width'; expected range 10 - 20
                        If CDbl(txtMeasure(2).Text) < (10 * udtGlobal.dUnits) Or CDbl(txtMeasure(2).Text) > (20 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 3      ' 'neck'; expected range 10 - 20
                        If CDbl(txtMeasure(3).Text) < (10 * udtGlobal.dUnits) Or CDbl(txtMeasure(3).Text) > (20 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 5      ' 'waist'; expected range 20 - 80
                        If CDbl(txtMeasure(5).Text) < (20 * udtGlobal.dUnits) Or CDbl(txtMeasure(5).Text) > (80 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 6      ' 'hip'; expected range 28 - 80
                        If CDbl(txtMeasure(6).Text) < (28 * udtGlobal.dUnits) Or CDbl(txtMeasure(6).Text) > (80 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 8      ' 'height'; expected range 30 - 75 
                        If CDbl(txtMeasure(8).Text) < (30 * udtGlobal.dUnits) Or CDbl(txtMeasure(8).Text) > (75 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 4      ' 'bicep'; expected range 8 - 25
                        If CDbl(txtMeasure(4).Text) < (8 * udtGlobal.dUnits) Or CDbl(txtMeasure(4).Text) > (25 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    ' Crotch length is placed after bicep in this branch; the position has no
                    ' effect on which Case runs.
                    Case 7      ' 'crotch length'; expected range 15 - 35
                        If CDbl(txtMeasure(7).Text) < (15 * udtGlobal.dUnits) Or CDbl(txtMeasure(7).Text) > (35 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Uses the same structure as the women's check but with lower limits: chest, waist and hip
    ''' 10–40, cb and back width 4–20, neck 5–20, bicep 3–25, crotch 8–35 and height 15–70, all
    ''' scaled by dUnits before comparing.
    ''' </summary>
    Friend Sub CheckChildrenMeasurementInput()
        '*****************************************************
        'Purpose: Checks that measurement input data is within
        'a certain range for the Children's Jacket, Vest.  If 
        'not, warning is displayed.
        'Inputs: None
        'Outputs: None
        '*****************************************************
        Dim smsg As String
        smsg = "The measurement entered is likely incorrect.  Please check and re-enter."

        ' Type 6 and type 8 branches have their own lists as in the women's check; any other
        ' garment type uses the full list.
        Select Case giGarmentType
            Case 6
                Select Case giMeasIndex
                    Case 5      ' 'waist'; expected range 10 - 40
                        If CDbl(txtMeasure(5).Text) < (10 * udtGlobal.dUnits) Or CDbl(txtMeasure(5).Text) > (40 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 6      ' 'hip'; expected range 10 - 40
                        If CDbl(txtMeasure(6).Text) < (10 * udtGlobal.dUnits) Or CDbl(txtMeasure(6).Text) > (40 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 7      ' 'crotch length'; expected range 8 - 35
                        If CDbl(txtMeasure(7).Text) < (8 * udtGlobal.dUnits) Or CDbl(txtMeasure(7).Text) > (35 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 8      ' 'height'; expected range 15 - 70 
                        ' With dUnits 1, a child height of 14 warns, while 15 through 70 pass.
                        If CDbl(txtMeasure(8).Text) < (15 * udtGlobal.dUnits) Or CDbl(txtMeasure(8).Text) > (70 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                End Select
            Case 8
                Select Case giMeasIndex
                    Case 5      ' 'waist'; expected range 10 - 40
                        If CDbl(txtMeasure(5).Text) < (10 * udtGlobal.dUnits) Or CDbl(txtMeasure(5).Text) > (40 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 6      ' 'hip'; expected range 10 - 40
                        If CDbl(txtMeasure(6).Text) < (10 * udtGlobal.dUnits) Or CDbl(txtMeasure(6).Text) > (40 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 8      ' 'height'; expected range 15 - 70 
                        If CDbl(txtMeasure(8).Text) < (15 * udtGlobal.dUnits) Or CDbl(txtMeasure(8).Text) > (70 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                End Select
            Case Else
                Select Case giMeasIndex
                    ' With dUnits 1, a chest of 9.5 warns and 10 passes; the upper limit of 40 is
                    ' half the adult value.
                    Case 0      ' 'chest'; expected range 10 - 40
                        If CDbl(txtMeasure(0).Text) < (10 * udtGlobal.dUnits) Or CDbl(txtMeasure(0).Text) > (40 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 2      ' 'back width'; expected range 4 - 20
                        If CDbl(txtMeasure(2).Text) < (4 * udtGlobal.dUnits) Or CDbl(txtMeasure(2).Text) > (20 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 3      ' 'neck'; expected range 5 - 20
                        If CDbl(txtMeasure(3).Text) < (5 * udtGlobal.dUnits) Or CDbl(txtMeasure(3).Text) > (20 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 5      ' 'waist'; expected range 10 - 40
                        If CDbl(txtMeasure(5).Text) < (10 * udtGlobal.dUnits) Or CDbl(txtMeasure(5).Text) > (40 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 6      ' 'hip'; expected range 10 - 40
                        If CDbl(txtMeasure(6).Text) < (10 * udtGlobal.dUnits) Or CDbl(txtMeasure(6).Text) > (40 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 7      ' 'crotch length'; expected range 8 - 35
                        If CDbl(txtMeasure(7).Text) < (8 * udtGlobal.dUnits) Or CDbl(txtMeasure(7).Text) > (35 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    Case 8      ' 'height'; expected range 15 - 70 
                        If CDbl(txtMeasure(8).Text) < (15 * udtGlobal.dUnits) Or CDbl(txtMeasure(8).Text) > (70 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    ' Cb uses the same 4–20 range as back width, scaled the same way.
                    Case 1      ' 'cb'; expected range 4- 20
                        If CDbl(txtMeasure(1).Text) < (4 * udtGlobal.dUnits) Or CDbl(txtMeasure(1).Text) > (20 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                    ' The bicep floor of 3 is the lowest limit in this method; with dUnits 2,
                    ' anything under 6 in the box warns.
                    Case 4      ' 'bicep'; expected range 3 - 25
                        If CDbl(txtMeasure(4).Text) < (3 * udtGlobal.dUnits) Or CDbl(txtMeasure(4).Text) > (25 * udtGlobal.dUnits) Then CustomBox(smsg, 1)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Tests the raw box text rather than parsed numbers. A box fails only when it is empty or
    ''' exactly "0", so "0.0", " " or non-numeric text all pass here. CheckForCompleteData runs the
    ''' same kind of test against the stored udtMeas values instead.
    ''' </summary>
    Friend Function CheckForValidData() As Boolean
        '*****************************************************
        'Purpose: Checks to ensure that the Measurement form
        'contains all the necessary data prior to saving to 
        'the database.
        'Inputs: None
        'Outputs: True if complete, otherwise false
        '*****************************************************
        CheckForValidData = True
        ' The garment branches name the same boxes GetMeasures reads, so a pass here means every
        ' box that method will parse is non-empty.
        Select Case giGarmentType
            Case 6
                ' The ElseIf chain stops at the first failing box; the outcome is False no matter
                ' how many boxes are empty.
                If txtMeasure(5).Text = vbNullString Or txtMeasure(5).Text = "0" Then
                    CheckForValidData = False
                ElseIf txtMeasure(6).Text = vbNullString Or txtMeasure(6).Text = "0" Then
                    CheckForValidData = False
                ElseIf txtMeasure(7).Text = vbNullString Or txtMeasure(7).Text = "0" Then
                    CheckForValidData = False
                ElseIf txtMeasure(8).Text = vbNullString Or txtMeasure(8).Text = "0" Then
                    CheckForValidData = False
                Else
                End If
            Case 8
                ' Type 8 requires boxes 5, 6 and 8 only, so an empty crotch box is accepted for
                ' it.
                If txtMeasure(5).Text = vbNullString Or txtMeasure(5).Text = "0" Then
                    CheckForValidData = False
                ElseIf txtMeasure(6).Text = vbNullString Or txtMeasure(6).Text = "0" Then
                    CheckForValidData = False
                ElseIf txtMeasure(8).Text = vbNullString Or txtMeasure(8).Text = "0" Then
                    CheckForValidData = False
                Else
                End If
            Case Else
                ' For all other types all nine boxes are required, checked in the same order
                ' GetMeasures reads them.
                If txtMeasure(0).Text = vbNullString Or txtMeasure(0).Text = "0" Then
                    CheckForValidData = False
                ElseIf txtMeasure(1).Text = vbNullString Or txtMeasure(1).Text = "0" Then
                    CheckForValidData = False
                ElseIf txtMeasure(2).Text = vbNullString Or txtMeasure(2).Text = "0" Then
                    CheckForValidData = False
                ElseIf txtMeasure(3).Text = vbNullString Or txtMeasure(3).Text = "0" Then
                    CheckForValidData = False
                ElseIf txtMeasure(5).Text = vbNullString Or txtMeasure(5).Text = "0" Then
                    CheckForValidData = False
                ElseIf txtMeasure(6).Text = vbNullString Or txtMeasure(6).Text = "0" Then
                    CheckForValidData = False
                ElseIf txtMeasure(7).Text = vbNullString Or txtMeasure(7).Text = "0" Then
                    CheckForValidData = False
                ElseIf txtMeasure(4).Text = vbNullString Or txtMeasure(4).Text = "0" Then
                    CheckForValidData = False
                ElseIf txtMeasure(8).Text = vbNullString Or txtMeasure(8).Text = "0" Then
                    CheckForValidData = False
                Else
                    ' The cup size is checked only after every box has passed, and only for the
                    ' female body type; a cup of "0" counts as missing, just like an empty one.
                    If udtGlobal.BodyType = BodyTypes.Female Then
                        If cmbBraSize.Text = vbNullString Or cmbBraSize.Text = "0" Then
                            CheckForValidData = False
                        Else
                        End If
                    End If
                End If

        End Select

    End Function

    ''' <summary>
    ''' Checks the stored record rather than the form, so it reflects the last successful
    ''' GetMeasures or loaded chart. A field counts as missing only when it equals exactly 0, so a
    ''' negative value passes. After OpenMeasurementChart or ClearChart zero the record, this
    ''' returns False until the values are filled again.
    ''' </summary>
    Friend Function CheckForCompleteData() As Boolean
        '*****************************************************
        'Purpose: Checks to ensure that the Measurement form
        'contains all the necessary data prior to saving to 
        'the database.
        'Inputs: None
        'Outputs: True if complete, otherwise false
        '*****************************************************

        CheckForCompleteData = True

        ' The branches match those of GetMeasures, so a field that a garment type never reads is
        ' never required here.
        Select Case giGarmentType
            Case 6
                If udtMeas.WaistCir = 0 Then
                    CheckForCompleteData = False
                ElseIf udtMeas.HipCir = 0 Then
                    CheckForCompleteData = False
                ElseIf udtMeas.CrotchLength = 0 Then
                    CheckForCompleteData = False
                ElseIf udtMeas.Height = 0 Then
                    CheckForCompleteData = False
                Else
                End If
            ' Type 8 does not require CrotchLength, in line with its reduced box set.
            Case 8
                If udtMeas.WaistCir = 0 Then
                    CheckForCompleteData = False
                ElseIf udtMeas.HipCir = 0 Then
                    CheckForCompleteData = False
                ElseIf udtMeas.Height = 0 Then
                    CheckForCompleteData = False
                Else
                End If
            Case Else
                ' The fields are tested in a different order from CheckForValidData, but only the
                ' True/False result is returned, so the order has no visible effect.
                If udtMeas.ChestCir = 0 Then
                    CheckForCompleteData = False
                ElseIf udtMeas.Cb = 0 Then
                    CheckForCompleteData = False
                ElseIf udtMeas.BWidth = 0 Then
                    CheckForCompleteData = False
                ElseIf udtMeas.NeckCir = 0 Then
                    CheckForCompleteData = False
                ElseIf udtMeas.WaistCir = 0 Then
                    CheckForCompleteData = False
                ElseIf udtMeas.HipCir = 0 Then
                    CheckForCompleteData = False
                ElseIf udtMeas.Height = 0 Then
                    CheckForCompleteData = False
                ElseIf udtMeas.Bicep = 0 Then
                    CheckForCompleteData = False
                ElseIf udtMeas.CrotchLength = 0 Then
                    CheckForCompleteData = False
                Else
                    ' In Visual Basic, comparing a string to vbNullString with = is also True for
                    ' an empty string, so both Nothing and "" count as a missing cup size.
                    If udtGlobal.BodyType = BodyTypes.Female Then
                        If udtMeas.BraCupSize = vbNullString Then
                            CheckForCompleteData = False
                        Else
                        End If
                    End If
                End If
        End Select

    End Function

    ''' <summary>
    ''' Resets the form and record, then loads a chart and rebuilds the display in a fixed order.
    ''' gbOpenChart is held True for the whole sequence and cleared only at the very end.
    ''' </summary>
    Friend Sub OpenMeasurementChart()
        '*****************************************************
        'Purpose: Opens the measurement chart form
        'Inputs: None
        'Outputs: 
        '*****************************************************

        'prevent reset measurements from being called and potentially
        'prompting Reset message
        gbOpenChart = True

        ' Boxes are blanked before loading, so boxes that the loaded garment type never fills show
        ' empty rather than the previous chart's values.
        frmMeasure.txtName.Text = ""
        txtMeasure(0).Text = ""
        txtMeasure(1).Text = ""
        txtMeasure(2).Text = ""
        txtMeasure(3).Text = ""
        txtMeasure(5).Text = ""
        txtMeasure(6).Text = ""
        txtMeasure(7).Text = ""
        txtMeasure(4).Text = ""
        txtMeasure(8).Text = ""

        ' The cup combo and notes are cleared along with the boxes, so nothing from the previous
        ' chart remains on the form.
        cmbBraSize.Text = ""

        frmMeasure.rtfNotes.Text = ""

        ' Zeroing the record means any field that LoadMeasurementChart leaves unset reads as 0,
        ' which CheckForCompleteData treats as missing.
        udtMeas.ChestCir = 0
        udtMeas.Cb = 0
        udtMeas.BWidth = 0
        udtMeas.NeckCir = 0
        udtMeas.WaistCir = 0
        udtMeas.HipCir = 0
        udtMeas.CrotchLength = 0
        udtMeas.Bicep = 0
        udtMeas.Height = 0
        udtMeas.Weight = 0
        udtMeas.BraCupSize = ""

        ' Cf, FWidth, FSlope and BSlope are never read from the form in this module, but they are
        ' still reset so they don't carry over between charts.
        udtMeas.Cf = 0
        udtMeas.FWidth = 0
        udtMeas.FSlope = 0
        udtMeas.BSlope = 0

        ' The bust-related values in udtSetting are reset together with the measurements, so the
        ' values derived for one chart are not reused for the next.
        udtSetting.BustRadius = 0
        udtSetting.BraBustCir = 0
        udtSetting.BustMound = 0  'bra bust mound
        udtSetting.BustCurve = 0
        udtSetting.DartPtVert = 0
        udtSetting.DartPtHorz = 0
        udtSetting.BraBustPt = 0  'used in Bra block

        ' DateEntered and Notes are cleared as text; Units, BodySide and the photo paths are reset
        ' below. ClearChart leaves BodySide and the photo paths unchanged.
        udtMeas.DateEntered = ""
        udtMeas.Notes = ""

        ' Units is reset to 0 here, so the loaded chart supplies its own value.
        udtMeas.Units = 0
        udtMeas.BodySide = 0
        udtMeas.Photo1 = ""
        udtMeas.Photo2 = ""
        udtMeas.Photo3 = ""

        'New Chart
        udtMeas.ChartName = udtMeas.ChartName
        ' The order matters: the chart is loaded into udtMeas first, SetMeasures then copies it to
        ' the boxes in display units, and UpdateSettings runs after that. The loaded flag is set
        ' only when all three have returned.
        LoadMeasurementChart()
        SetMeasures()
        UpdateSettings()
        gbChartLoadedFlag = True

        ' giMeasIndex is reset to 0 before GenerateMeasuresHelpHTML runs, so the help is built
        ' with the first measurement index selected.
        giMeasIndex = 0
        GenerateMeasuresHelpHTML()
        ' If no help file was produced, the browser is sent to about:blank instead of keeping the
        ' page from the previous chart.
        If File.Exists(gsMeasHelpHTML) Then
            frmMeasure.webMeasures.Navigate(gsMeasHelpHTML)
        Else
            frmMeasure.webMeasures.Navigate("about:blank")
        End If
        ' There is no Try in this method, so if any call above throws, this line is skipped and
        ' gbOpenChart remains True.
        gbOpenChart = False

    End Sub

    ''' <summary>
    ''' Clears the form and the record like OpenMeasurementChart, but it also blanks ChartName and
    ''' sets gbChartLoadedFlag to False. It does not reload anything, touch gbOpenChart, or reset
    ''' BodySide and the photo paths.
    ''' </summary>
    Friend Sub ClearChart()
        '*****************************************************
        'Purpose: Clear measurement chart variables and textboxes
        'Inputs: None
        'Outputs: None
        '*****************************************************

        Try

            frmMeasure.txtName.Text = ""
            txtMeasure(0).Text = ""
            txtMeasure(1).Text = ""
            txtMeasure(2).Text = ""
            txtMeasure(3).Text = ""
            txtMeasure(5).Text = ""
            txtMeasure(6).Text = ""
            txtMeasure(7).Text = ""
            txtMeasure(4).Text = ""
            txtMeasure(8).Text = ""

            cmbBraSize.Text = ""

            frmMeasure.rtfNotes.Text = ""

            ' ChartName is blanked here, whereas OpenMeasurementChart keeps the current name for
            ' LoadMeasurementChart.
            udtMeas.ChartName = ""
            udtMeas.ChestCir = 0
            udtMeas.Cb = 0
            udtMeas.BWidth = 0
            udtMeas.NeckCir = 0
            udtMeas.WaistCir = 0
            udtMeas.HipCir = 0
            udtMeas.CrotchLength = 0
            udtMeas.Height = 0
            udtMeas.Weight = 0
            udtMeas.BraCupSize = ""
            udtMeas.Bicep = 0

            udtMeas.Cf = 0
            udtMeas.FWidth = 0
            udtMeas.FSlope = 0
            udtMeas.BSlope = 0

            ' The same bust settings are zeroed here as in OpenMeasurementChart.
            udtSetting.BustRadius = 0
            udtSetting.BraBustCir = 0
            udtSetting.BustMound = 0  'bra bust mound
            udtSetting.BustCurve = 0
            udtSetting.DartPtVert = 0
            udtSetting.DartPtHorz = 0
            udtSetting.BraBustPt = 0  'used in Bra block

            udtMeas.DateEntered = ""
            udtMeas.Notes = ""

            udtMeas.Units = 0
            ' Marks the chart as not loaded only after every field has been reset; if an
            ' assignment throws, the Catch reports it and the flag keeps its old value.
            gbChartLoadedFlag = False

        Catch ex As Exception
            Dim mname As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(mname, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the stored chest, in base units, and takes away an offset set by the cup size, so the
    ''' result is in the same units as ChestCir and dUnits plays no part. For example, a chest of 36
    ''' with cup "C" gives 36 − 6 = 30, and with cup "AA" it gives 33.
    ''' </summary>
    Function GetUnderbustMeasurement() As Double
        '*****************************************************
        'Purpose: Estimates the underbust measurement from the
        'chest measurement and the bra cup size.  The chest
        'measurement is reduced by 5 by default, and by 3 for
        'cup size "AA" up to 20 for cup size "Q", one more
        'for each additional cup size.
        'Inputs: None
        'Outputs: double measurement
        '*****************************************************

        Dim strapLength As Double
        ' The default offset of 5 applies when no Case matches, so an empty or unrecognised cup
        ' gives the same result as "B".
        strapLength = udtMeas.ChestCir - 5
        ' The match is on the exact stored string; GetMeasures trims the combo text, so
        ' surrounding spaces from the form do not cause a mismatch.
        Select Case udtMeas.BraCupSize
            Case "AA"
                ' The offsets go up by one per cup letter, from 3 for "AA" to 20 for "Q".
                strapLength = udtMeas.ChestCir - 3
            Case "A"
                strapLength = udtMeas.ChestCir - 4
            Case "B"
                strapLength = udtMeas.ChestCir - 5
            Case "C"
                strapLength = udtMeas.ChestCir - 6
            Case "D"
                strapLength = udtMeas.ChestCir - 7
            Case "E"
                strapLength = udtMeas.ChestCir - 8
            Case "F"
                strapLength = udtMeas.ChestCir - 9
            Case "G"
                strapLength = udtMeas.ChestCir - 10
            Case "H"
                strapLength = udtMeas.ChestCir - 11
            Case "I"
                strapLength = udtMeas.ChestCir - 12
            Case "J"
                strapLength = udtMeas.ChestCir - 13
            Case "K"
                strapLength = udtMeas.ChestCir - 14
            Case "L"
                strapLength = udtMeas.ChestCir - 15
            Case "M"
                strapLength = udtMeas.ChestCir - 16
            Case "N"
                strapLength = udtMeas.ChestCir - 17
            Case "O"
                strapLength = udtMeas.ChestCir - 18
            Case "P"
                strapLength = udtMeas.ChestCir - 19
            ' "P" and "Q" are handled here even though LoadBraSizeCombo offers letters only up to
            ' "O"; they apply only when that text is typed in or loaded with a chart.
            Case "Q"
                strapLength = udtMeas.ChestCir - 20
            ' The empty branch keeps the default set above.
            Case Else

        End Select

        Return strapLength

    End Function

    ''' <summary>
    ''' Sets the three ease values from the stretch type, shows them in the ease combos, and then
    ''' maps StretchType to a multiplier held in StretchReduction. It also sets
    ''' FourWayStretchReduction, which GetPantyStretchReduction overwrites as well.
    ''' </summary>
    Friend Sub GetStretchReduction()
        '*****************************************************
        'Purpose: Sets Levels of stretch used for pattern calculations
        'Inputs: 
        'Outputs: 
        '*****************************************************

        If udtSetting.StretchType < 2 Then
            ' For stretch types below 2 (including any negative code), an ease of 0 is replaced by
            ' the udtDefault value, while a nonzero ease is kept as it is.
            If udtSetting.ChestEase = 0 Then _
            udtSetting.ChestEase = udtDefault.ChestEase
            If udtSetting.WaistEase = 0 Then _
            udtSetting.WaistEase = udtDefault.WaistEase
            If udtSetting.HipEase = 0 Then _
            udtSetting.HipEase = udtDefault.HipEase
        Else
            ' For stretch types 2 and above, all three eases are set to 0, whatever they held
            ' before.
            udtSetting.ChestEase = 0
            udtSetting.WaistEase = 0
            udtSetting.HipEase = 0
        End If

        ' Each combo is updated only if it exists. The value is shown in display units rounded to
        ' one decimal: an ease of 1.5 with dUnits 3 shows "4.5", and 0.37 with dUnits 1 shows
        ' "0.4".
        If cmbChestEase IsNot Nothing Then _
            cmbChestEase.Text = Math.Round(udtSetting.ChestEase * udtGlobal.dUnits, 1).ToString()
        If cmbWaistEase IsNot Nothing Then _
            cmbWaistEase.Text = Math.Round(udtSetting.WaistEase * udtGlobal.dUnits, 1).ToString()
        If cmbHipEase IsNot Nothing Then _
            cmbHipEase.Text = Math.Round(udtSetting.HipEase * udtGlobal.dUnits, 1).ToString()

        ' The four-way factor is reset to 1 on every call; only type 7 changes it below.
        udtSetting.FourWayStretchReduction = 1
        ' Codes 6 and 8 both give 0.8, and any code outside 0–8 gives 1, the same as code 0.
        Select Case udtSetting.StretchType
            Case 0
                udtSetting.StretchReduction = 1             'None                              
            Case 1
                udtSetting.StretchReduction = 0.99          'Slight, Some, Normal
            Case 2
                udtSetting.StretchReduction = 0.98          'Normal
            Case 3
                udtSetting.StretchReduction = 0.96          'Some
            Case 4
                udtSetting.StretchReduction = 0.94          'Slight
            Case 5
                udtSetting.StretchReduction = 0.85          'Heavy
            Case 6
                udtSetting.StretchReduction = 0.8           'Super
            Case 7
                'Special case - used for Surge® Fabrics.
                udtSetting.StretchReduction = 0.9
                ' For stretch type 7, garment types 10 and 13 get a four-way factor of 0.9, and
                ' all other garment types get 0.95.
                Select Case giGarmentType
                    Case 10, 13
                        udtSetting.FourWayStretchReduction = 0.9
                    Case Else
                        udtSetting.FourWayStretchReduction = 0.95
                End Select
            Case 8
                udtSetting.StretchReduction = 0.8           'Super
            Case Else
                udtSetting.StretchReduction = 1             'No Stretch       

        End Select

    End Sub

    ''' <summary>
    ''' Maps PantyStretchType to PantyStretchReduction using the same table as GetStretchReduction.
    ''' It also resets FourWayStretchReduction to 1 and sets it to 0.95 for type 7 whatever the
    ''' garment type, so whichever of the two routines runs last decides the four-way factor.
    ''' </summary>
    Friend Sub GetPantyStretchReduction()
        '*****************************************************
        'Purpose: Sets NEW Levels of stretch used for pattern calculations
        'Inputs: 
        'Outputs: 
        '*****************************************************

        udtSetting.FourWayStretchReduction = 1
        ' Any code outside 0–8 gives 1, the same as code 0.
        Select Case udtSetting.PantyStretchType
            Case 0
                udtSetting.PantyStretchReduction = 1        'None
            Case 1
                udtSetting.PantyStretchReduction = 0.99     'Slight, Some, Normal
            Case 2
                udtSetting.PantyStretchReduction = 0.98     'Normal
            Case 3
                udtSetting.PantyStretchReduction = 0.96     'Some
            Case 4
                udtSetting.PantyStretchReduction = 0.94     'Slight
            Case 5
                udtSetting.PantyStretchReduction = 0.85     'Heavy
            Case 6
                udtSetting.PantyStretchReduction = 0.8      'Super
            Case 7
                'Special case - used for Surge® Fabrics.
                udtSetting.PantyStretchReduction = 0.9
                udtSetting.FourWayStretchReduction = 0.95
            Case 8
                udtSetting.PantyStretchReduction = 0.8      'Super
            Case Else
                udtSetting.PantyStretchReduction = 1        'No Stretch                                                 
        End Select

    End Sub

    ''' <summary>
    ''' Maps five independent bra stretch codes (0 to 4) to five multipliers, using the same table
    ''' as the other stretch routines. It does not change the eases or FourWayStretchReduction.
    ''' </summary>
    Friend Sub GetBraStretchReduction()
        '*****************************************************
        'Purpose: Sets Levels of stretch
        'Inputs: 
        'Outputs: 
        '*****************************************************

        Select Case udtSetting.BraStretchType0
            ' With this table, code 3 gives 0.96, so a length of 30 would be scaled to 28.8.
            Case 0
                udtSetting.BraStretchReduction0 = 1             'No Stretch
            Case 1
                udtSetting.BraStretchReduction0 = 0.99                          'Slight
            Case 2
                udtSetting.BraStretchReduction0 = 0.98               'Some
            Case 3
                udtSetting.BraStretchReduction0 = 0.96                         ' Normal
            Case 4
                udtSetting.BraStretchReduction0 = 0.94                          'Heavy
            Case 5
                udtSetting.BraStretchReduction0 = 0.85                         'Heavy
            Case 6
                udtSetting.BraStretchReduction0 = 0.8                         'Heavy
            Case 7
                'Special Case Surge Fabrics
                udtSetting.BraStretchReduction0 = 0.9                     'Super
            Case 8
                udtSetting.BraStretchReduction0 = 0.8                     'Super
            Case Else
                udtSetting.BraStretchReduction0 = 1             'No Stretch
        End Select

        ' The second code is mapped the same way, independently of the first.
        Select Case udtSetting.BraStretchType1
            Case 0
                udtSetting.BraStretchReduction1 = 1             'No Stretch
            Case 1
                udtSetting.BraStretchReduction1 = 0.99                          'Slight
            Case 2
                udtSetting.BraStretchReduction1 = 0.98               'Some
            Case 3
                udtSetting.BraStretchReduction1 = 0.96                         ' Normal
            Case 4
                udtSetting.BraStretchReduction1 = 0.94                          'Heavy
            Case 5
                udtSetting.BraStretchReduction1 = 0.85                         'Heavy
            Case 6
                udtSetting.BraStretchReduction1 = 0.8                         'Heavy
            Case 7
                'Special Case Surge Fabrics
                udtSetting.BraStretchReduction1 = 0.9                     'Super
            Case 8
                udtSetting.BraStretchReduction1 = 0.8                     'Super
            Case Else
                udtSetting.BraStretchReduction1 = 1             'No Stretch
        End Select

        ' The third code is mapped the same way; codes 6 and 8 both give 0.8.
        Select Case udtSetting.BraStretchType2
            Case 0
                udtSetting.BraStretchReduction2 = 1             'No Stretch
            Case 1
                udtSetting.BraStretchReduction2 = 0.99                          'Slight
            Case 2
                udtSetting.BraStretchReduction2 = 0.98               'Some
            Case 3
                udtSetting.BraStretchReduction2 = 0.96                         ' Normal
            Case 4
                udtSetting.BraStretchReduction2 = 0.94                          'Heavy
            Case 5
                udtSetting.BraStretchReduction2 = 0.85                         'Heavy
            Case 6
                udtSetting.BraStretchReduction2 = 0.8                         'Heavy
            Case 7
                'Special Case Surge Fabrics
                udtSetting.BraStretchReduction2 = 0.9                     'Super
            Case 8
                udtSetting.BraStretchReduction2 = 0.8                     'Super
            Case Else
                udtSetting.BraStretchReduction2 = 1             'No Stretch
        End Select

        ' The fourth code is mapped the same way; unknown codes give 1.
        Select Case udtSetting.BraStretchType3
            Case 0
                udtSetting.BraStretchReduction3 = 1             'No Stretch
            Case 1
                udtSetting.BraStretchReduction3 = 0.99                          'Slight
            Case 2
                udtSetting.BraStretchReduction3 = 0.98               'Some
            Case 3
                udtSetting.BraStretchReduction3 = 0.96                         ' Normal
            Case 4
                udtSetting.BraStretchReduction3 = 0.94                          'Heavy
            Case 5
                udtSetting.BraStretchReduction3 = 0.85                         'Heavy
            Case 6
                udtSetting.BraStretchReduction3 = 0.8                         'Heavy
            Case 7
                'Special Case Surge Fabrics
                udtSetting.BraStretchReduction3 = 0.9                     'Super
            Case 8
                udtSetting.BraStretchReduction3 = 0.8                     'Super
            Case Else
                udtSetting.BraStretchReduction3 = 1             'No Stretch
        End Select

        ' The fifth code is mapped the same way, completing the five bra stretch factors.
        Select Case udtSetting.BraStretchType4
            Case 0
                udtSetting.BraStretchReduction4 = 1             'No Stretch
            Case 1
                udtSetting.BraStretchReduction4 = 0.99                          'Slight
            Case 2
                udtSetting.BraStretchReduction4 = 0.98               'Some
            Case 3
                udtSetting.BraStretchReduction4 = 0.96                         ' Normal
            Case 4
                udtSetting.BraStretchReduction4 = 0.94                          'Heavy
            Case 5
                udtSetting.BraStretchReduction4 = 0.85                         'Heavy
            Case 6
                udtSetting.BraStretchReduction4 = 0.8                         'Heavy
            Case 7
                'Special Case Surge Fabrics
                udtSetting.BraStretchReduction4 = 0.9                     'Super
            Case 8
                udtSetting.BraStretchReduction4 = 0.8                     'Super
            Case Else
                udtSetting.BraStretchReduction4 = 1             'No Stretch
        End Select

    End Sub

    ''' <summary>
    ''' Clears and refills the cup list, then restores the saved cup size. Because the list is
    ''' cleared first, calling this more than once does not add duplicate entries.
    ''' </summary>
    Friend Sub LoadBraSizeCombo()

        'Clear the combo box first
        cmbBraSize.Properties.Items.Clear()

        ' Sixteen cups are offered, from "AA" to "O"; GetUnderbustMeasurement also handles "P" and
        ' "Q", but they are not in this list.
        cmbBraSize.Properties.Items.Add("AA")
        cmbBraSize.Properties.Items.Add("A")
        cmbBraSize.Properties.Items.Add("B")
        cmbBraSize.Properties.Items.Add("C")
        cmbBraSize.Properties.Items.Add("D")
        cmbBraSize.Properties.Items.Add("E")
        cmbBraSize.Properties.Items.Add("F")
        cmbBraSize.Properties.Items.Add("G")
        cmbBraSize.Properties.Items.Add("H")
        cmbBraSize.Properties.Items.Add("I")
        cmbBraSize.Properties.Items.Add("J")
        cmbBraSize.Properties.Items.Add("K")
        cmbBraSize.Properties.Items.Add("L")
        cmbBraSize.Properties.Items.Add("M")
        cmbBraSize.Properties.Items.Add("N")
        cmbBraSize.Properties.Items.Add("O")

        ' The text is set after the list is filled, so the saved cup shows in the combo even when
        ' it is not one of the listed items.
        cmbBraSize.Text = udtMeas.BraCupSize

    End Sub

End Module
