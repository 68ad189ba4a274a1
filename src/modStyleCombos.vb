' Reads the StyleCombos row for the current style from the SQL Server Compact styles database and
' splits each of its option columns into the matching array of the shared udtOptions structure.
' The counts already held in udtCount set the size of each array and how many comma-separated
' tokens are read from its column. Each column, apart from TrainStyle, which is handled only when
' udtGlobal.BodyType is 0, goes through the same steps: resize the array, skip it when the count
' is zero or the column is null, copy the whole value when the count is one, and otherwise walk
' the text comma by comma. The shared scan variables are cleared between columns so that each
' column's first pass starts at position 1. After loading, and whether or not it succeeded, a
' style-tree setup routine is chosen from giGarmentType; errors go to GeneralError and the
' DataTable is disposed in every case.
Option Explicit On

Imports System.Reflection.MethodBase
Imports System.Data
Imports System.Data.SqlServerCe

''' <summary>
''' Friend keeps the module visible only inside this assembly. Its one routine takes no parameters
''' and returns nothing: it reads udtStyle, udtCount, udtGlobal and giGarmentType and writes
''' udtOptions, so all of that shared state must be in place before the call.
''' </summary>
Friend Module modStyleCombos

    ''' <summary>
    ''' Callers must set udtStyle.StyleName and every udtCount member first, because the name picks
    ''' the row and each count fixes both the size of its udtOptions array and how many tokens are
    ''' read. When no row matches, no array is resized, so they all keep whatever they held before;
    ''' the style-tree routine at the end still runs.
    ''' </summary>
    Friend Sub LoadStyleComboOptions()
        '*********************************************************************************************
        'Procedure:		LoadStyleComboOptions()
        'Description:	Loads the options combo boxes for an existing style
        'Created:		   2007/06/05
        '*********************************************************************************************
        Dim iCount As Integer, iEndPos As Integer, iStartPos As Integer
        ' sToken is only overwritten when a comma is found, so its value carries from one loop
        ' pass to the next; that is why it is cleared again before each column.
        Dim sToken As String = "", sList As String
        ' The connection is never opened here. The data adapter's Fill opens it for the query and
        ' closes it again because it was closed beforehand.
        Dim cnnSty As New SqlCeConnection(gsStylesData)
        Dim sSQL As String
        ' dt receives every row matching the style name, but only its first row is read; the
        ' Finally block disposes it whatever happens.
        Dim dt As New DataTable
        '---------------------------------------------------------------------------------------------
        Try
            'Get the style options
            sSQL = "SELECT * FROM StyleCombos WHERE StyleName = @StyleName"

            Dim dr As DataRow
            ' The style name goes in as a parameter value rather than being joined into the SQL
            ' text, so quotes or other characters in a name need no escaping.
            Dim da As New SqlCeDataAdapter(sSQL, cnnSty)
            ' The two-argument If substitutes an empty string when StyleName is Nothing, so the
            ' parameter is never given Nothing.
            da.SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            ' Fill runs the SELECT and loads the matching rows. A failure in the query, such as a
            ' missing table, throws straight to the Catch below, and no udtOptions array is
            ' touched.
            da.Fill(dt)
            ' With zero rows the whole loading section is skipped and udtOptions keeps its earlier
            ' contents. If several rows share the style name, only the first one returned is used.
            If Not dt.Rows.Count = 0 Then
                dr = dt.Rows(0)
                'Upper Style
                ReDim udtOptions.UStyle(udtCount.UStyle)
                ' The ReDim above has no Preserve, so it has just discarded the old UStyle
                ' entries. Its upper bound is the count, giving count + 1 slots: a count of 3
                ' gives indexes 0 to 3, of which only 0 to 2 are filled below. A count of 0 leaves
                ' one default slot, and the column is then not read at all.
                If udtCount.UStyle > 0 Then
                    ' A null column leaves every slot of the new array at its default value. No
                    ' error is raised, and the count is not checked against the data.
                    If Not IsDBNull(dr("UStyle")) Then
                        ' With a count of one the value is taken whole, without any search for
                        ' commas, so a stored 'A,' would be copied as 'A,' including its comma.
                        If udtCount.UStyle = 1 Then
                            udtOptions.UStyle(0) = dr("UStyle")
                        Else
                            ' The column value becomes the text to scan. From here on the count,
                            ' not the number of commas, decides how many slots are written.
                            sList = dr("UStyle")
                            ' The loop runs exactly udtCount.UStyle times and fills indexes 0 to
                            ' count - 1. Tokens past that point are ignored, so 'A,B,C,' with a
                            ' count of 2 yields only 'A' and 'B'.
                            For iCount = 0 To udtCount.UStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    ' iStartPos is zero only before the first pass of a column.
                                    ' InStr and Mid count characters from 1, so scanning begins at
                                    ' the first character.
                                    iStartPos = 1
                                Else
                                    ' Later passes resume just after the previous comma. With
                                    ' 'Round,Square,' and a count of 2, pass one finds the comma
                                    ' at 6, and pass two starts at 7.
                                    iStartPos = iEndPos + 1
                                End If
                                ' InStr returns the 1-based position of the next comma at or after
                                ' iStartPos. It returns 0 when there is none, which includes the
                                ' case where iStartPos is already past the end of the text.
                                iEndPos = InStr(iStartPos, sList, ",")
                                ' When no comma is found, sToken keeps the previous pass's value
                                ' and iEndPos becomes 0, so any later pass restarts at position 1.
                                ' For example, 'A,B' with a count of 2 stores 'A' twice, because
                                ' 'B' has no comma after it.
                                If iEndPos > 0 Then
                                    ' The length passed to Mid is the gap between start and comma.
                                    ' For 'Round,Square,', pass two takes Mid(7, 13 - 7) =
                                    ' 'Square'. Adjacent commas give an empty token, and spaces
                                    ' are kept.
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.UStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' Zeroing iEndPos and iStartPos makes the next column's first pass start at
                ' position 1. If both kept the previous column's values, the Else branch would
                ' begin after that column's last comma. Clearing sToken stops a column with no
                ' comma from inheriting the previous column's last token.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Lower Style
                ReDim udtOptions.LStyle(udtCount.LStyle)
                ' With udtCount.LStyle = 4 the array has five slots, 0 to 4. The loop below writes
                ' 0 to 3, and slot 4 stays at its default.
                If udtCount.LStyle > 0 Then
                    If Not IsDBNull(dr("LStyle")) Then
                        If udtCount.LStyle = 1 Then
                            udtOptions.LStyle(0) = dr("LStyle")
                        Else
                            sList = dr("LStyle")
                            For iCount = 0 To udtCount.LStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                ' The search begins at iStartPos, so a comma already used is not
                                ' found again. For 'A,B,', pass two starts at 3 and finds the
                                ' comma at 4.
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.LStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' The first pass starts at 1 as long as either of these is zero: iStartPos = 0
                ' takes the If branch, and iEndPos = 0 makes the Else branch yield 0 + 1.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Upper Length
                ReDim udtOptions.ULength(udtCount.ULength)
                ' ULength tokens are cut out exactly like the style columns. Tracing a count of 3
                ' with 'x,yy,zzz,': the commas at 2, 5 and 9 give 'x', 'yy' and 'zzz'.
                If udtCount.ULength > 0 Then
                    If Not IsDBNull(dr("ULength")) Then
                        If udtCount.ULength = 1 Then
                            udtOptions.ULength(0) = dr("ULength")
                        Else
                            sList = dr("ULength")
                            For iCount = 0 To udtCount.ULength - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    ' Mid's third argument is a length, not an end position, hence
                                    ' iEndPos - iStartPos. For 'x,yy,zzz,', pass three takes
                                    ' Mid(6, 9 - 6) = 'zzz'.
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.ULength(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' These resets must run before the LWaist ReDim and loop; their order among
                ' themselves does not matter.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Lower Waist
                ReDim udtOptions.LWaist(udtCount.LWaist)
                ' The ReDim above runs even when the count is 0. In that case LWaist becomes a
                ' single default slot rather than keeping entries from an earlier style.
                If udtCount.LWaist > 0 Then
                    If Not IsDBNull(dr("LWaist")) Then
                        If udtCount.LWaist = 1 Then
                            ' The count-of-one branch is the only path that can store text
                            ' containing commas, because it never splits the value.
                            udtOptions.LWaist(0) = dr("LWaist")
                        Else
                            sList = dr("LWaist")
                            For iCount = 0 To udtCount.LWaist - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.LWaist(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' Clearing the scan state here keeps FNeckline's first pass independent of how far
                ' the LWaist scan got.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Front Neckline
                ReDim udtOptions.FNeckline(udtCount.FNeckline)
                ' If the FNeckline column is null while its count is positive, the new array stays
                ' all defaults and no error is reported, so the count and the stored data can
                ' disagree.
                If udtCount.FNeckline > 0 Then
                    If Not IsDBNull(dr("FNeckline")) Then
                        If udtCount.FNeckline = 1 Then
                            udtOptions.FNeckline(0) = dr("FNeckline")
                        Else
                            ' sList holds the whole column text for the scan. The position
                            ' variables index into it, so it must stay unchanged while the loop
                            ' runs.
                            sList = dr("FNeckline")
                            For iCount = 0 To udtCount.FNeckline - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.FNeckline(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' The BNeckline scan starts from position 1 with an empty token.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Back Neckline
                ReDim udtOptions.BNeckline(udtCount.BNeckline)
                ' BNeckline's count must match the number of comma-ended tokens in its column; a
                ' larger count repeats tokens, as traced below.
                If udtCount.BNeckline > 0 Then
                    If Not IsDBNull(dr("BNeckline")) Then
                        If udtCount.BNeckline = 1 Then
                            udtOptions.BNeckline(0) = dr("BNeckline")
                        Else
                            sList = dr("BNeckline")
                            For iCount = 0 To udtCount.BNeckline - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                ' With a count of 2 and 'P,Q' stored, pass one reads 'P' up to the
                                ' comma at 2. Pass two starts at 3, finds no comma, and stores 'P'
                                ' again, because sToken was cleared only before the column.
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.BNeckline(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' UClosure starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Upper Closure
                ReDim udtOptions.UClosure(udtCount.UClosure)
                ' The checks run in a fixed order: count first, then null, then single versus
                ' multiple. A count of 0 therefore means the UClosure column is never looked at.
                If udtCount.UClosure > 0 Then
                    If Not IsDBNull(dr("UClosure")) Then
                        If udtCount.UClosure = 1 Then
                            ' Given 'A,B,C,' with a count of 1, all of 'A,B,C,' lands in slot 0,
                            ' because this branch skips the split.
                            udtOptions.UClosure(0) = dr("UClosure")
                        Else
                            sList = dr("UClosure")
                            For iCount = 0 To udtCount.UClosure - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.UClosure(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' LClosure starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Lower Closure
                ReDim udtOptions.LClosure(udtCount.LClosure)
                ' LClosure is read by its column name, so the column's position in the table does
                ' not matter.
                If udtCount.LClosure > 0 Then
                    If Not IsDBNull(dr("LClosure")) Then
                        If udtCount.LClosure = 1 Then
                            udtOptions.LClosure(0) = dr("LClosure")
                        Else
                            sList = dr("LClosure")
                            For iCount = 0 To udtCount.LClosure - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    ' 'A,,B,' with a count of 3 works like this: pass two starts
                                    ' at 3 and finds the comma at 3, so Mid(3, 0) stores an empty
                                    ' string, and pass three starts at 4 to read 'B'.
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.LClosure(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' BClosure starts from cleared scan state, so its first token is read from
                ' position 1.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Back Closure
                ReDim udtOptions.BClosure(udtCount.BClosure)
                ' A count larger than the token list still fills every slot up to count - 1, by
                ' repeating tokens.
                If udtCount.BClosure > 0 Then
                    If Not IsDBNull(dr("BClosure")) Then
                        If udtCount.BClosure = 1 Then
                            udtOptions.BClosure(0) = dr("BClosure")
                        Else
                            sList = dr("BClosure")
                            For iCount = 0 To udtCount.BClosure - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                ' With 'A,B,' and a count of 3, pass three starts at 5, past the
                                ' end of the 4-character text. InStr returns 0 there, so 'B' is
                                ' stored a second time.
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.BClosure(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' UYoke starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Upper Yoke
                ReDim udtOptions.UYoke(udtCount.UYoke)
                ' The column is looked up by name only when the count is positive. If the UYoke
                ' column were missing, the indexer would throw to the Catch after the ReDim,
                ' leaving UYoke all defaults and every later array unchanged.
                If udtCount.UYoke > 0 Then
                    ' Only a database null is caught here; an empty string is not null and takes
                    ' the single-value or split path.
                    If Not IsDBNull(dr("UYoke")) Then
                        If udtCount.UYoke = 1 Then
                            udtOptions.UYoke(0) = dr("UYoke")
                        Else
                            sList = dr("UYoke")
                            For iCount = 0 To udtCount.UYoke - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.UYoke(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' LYoke starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Lower Yoke
                ReDim udtOptions.LYoke(udtCount.LYoke)
                ' LYoke tokens are not trimmed: 'A, B,' gives 'A' and ' B' with its leading space,
                ' and any later comparison sees that space.
                If udtCount.LYoke > 0 Then
                    If Not IsDBNull(dr("LYoke")) Then
                        If udtCount.LYoke = 1 Then
                            udtOptions.LYoke(0) = dr("LYoke")
                        Else
                            sList = dr("LYoke")
                            For iCount = 0 To udtCount.LYoke - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                ' The comma is the only separator recognised, so a token that
                                ' itself contains a comma cannot be stored in a multi-token list.
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.LYoke(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' NumFTorsoDarts starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Number of Front Torso Darts
                ReDim udtOptions.NumFTorsoDarts(udtCount.NumFTorsoDarts)
                ' NumFTorsoDarts goes through the same text handling as the style columns: its
                ' value is read as a string and split on commas, with no numeric parsing here.
                If udtCount.NumFTorsoDarts > 0 Then
                    If Not IsDBNull(dr("NumFTorsoDarts")) Then
                        If udtCount.NumFTorsoDarts = 1 Then
                            udtOptions.NumFTorsoDarts(0) = dr("NumFTorsoDarts")
                        Else
                            ' For a multi-token value such as '1,2,', the column is converted to
                            ' text before scanning, so each token is the digit text between
                            ' commas.
                            sList = dr("NumFTorsoDarts")
                            For iCount = 0 To udtCount.NumFTorsoDarts - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.NumFTorsoDarts(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' NumBTorsoDarts starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Number of Back Torso Darts
                ReDim udtOptions.NumBTorsoDarts(udtCount.NumBTorsoDarts)
                ' With count 2 and '1,2,', pass one reads '1' up to the comma at 2, and pass two
                ' reads '2' up to the comma at 4. The third slot, index 2, stays at its default.
                If udtCount.NumBTorsoDarts > 0 Then
                    If Not IsDBNull(dr("NumBTorsoDarts")) Then
                        If udtCount.NumBTorsoDarts = 1 Then
                            udtOptions.NumBTorsoDarts(0) = dr("NumBTorsoDarts")
                        Else
                            sList = dr("NumBTorsoDarts")
                            For iCount = 0 To udtCount.NumBTorsoDarts - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.NumBTorsoDarts(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' NumFWaistDarts starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Number of Front Waist Darts
                ReDim udtOptions.NumFWaistDarts(udtCount.NumFWaistDarts)
                ' The array size follows udtCount alone. The same count value drives the ReDim
                ' bound, this test and the loop limit, so all three move together.
                If udtCount.NumFWaistDarts > 0 Then
                    If Not IsDBNull(dr("NumFWaistDarts")) Then
                        If udtCount.NumFWaistDarts = 1 Then
                            udtOptions.NumFWaistDarts(0) = dr("NumFWaistDarts")
                        Else
                            sList = dr("NumFWaistDarts")
                            For iCount = 0 To udtCount.NumFWaistDarts - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.NumFWaistDarts(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' NumBWaistDarts starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Number of Back Waist Darts
                ReDim udtOptions.NumBWaistDarts(udtCount.NumBWaistDarts)
                ' Duplicates are kept as they are: 'A,A,' with a count of 2 fills both slots with
                ' 'A'.
                If udtCount.NumBWaistDarts > 0 Then
                    If Not IsDBNull(dr("NumBWaistDarts")) Then
                        If udtCount.NumBWaistDarts = 1 Then
                            udtOptions.NumBWaistDarts(0) = dr("NumBWaistDarts")
                        Else
                            sList = dr("NumBWaistDarts")
                            For iCount = 0 To udtCount.NumBWaistDarts - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.NumBWaistDarts(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' FDarts starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Front Darts
                ReDim udtOptions.FDarts(udtCount.FDarts)
                ' FDarts is sized by udtCount.FDarts, like the other arrays, but it is filled from
                ' a column with a different name.
                If udtCount.FDarts > 0 Then
                    ' The column read is FrontDarts, not FDarts. The udtOptions and udtCount
                    ' member names differ from the table column here, so renaming either side
                    ' needs both kept in step.
                    If Not IsDBNull(dr("FrontDarts")) Then
                        If udtCount.FDarts = 1 Then
                            udtOptions.FDarts(0) = dr("FrontDarts")
                        Else
                            sList = dr("FrontDarts")
                            For iCount = 0 To udtCount.FDarts - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.FDarts(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' BDarts starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Back Darts
                ReDim udtOptions.BDarts(udtCount.BDarts)
                If udtCount.BDarts > 0 Then
                    ' This block reads the BackDarts column into udtOptions.BDarts, another place
                    ' where the member name and the column name differ.
                    If Not IsDBNull(dr("BackDarts")) Then
                        If udtCount.BDarts = 1 Then
                            udtOptions.BDarts(0) = dr("BackDarts")
                        Else
                            sList = dr("BackDarts")
                            For iCount = 0 To udtCount.BDarts - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.BDarts(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' LDarts starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Leg Darts
                ReDim udtOptions.LDarts(udtCount.LDarts)
                ' Unlike FDarts and BDarts, LDarts reads a column with the same name as its
                ' member.
                If udtCount.LDarts > 0 Then
                    If Not IsDBNull(dr("LDarts")) Then
                        If udtCount.LDarts = 1 Then
                            udtOptions.LDarts(0) = dr("LDarts")
                        Else
                            sList = dr("LDarts")
                            For iCount = 0 To udtCount.LDarts - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.LDarts(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' FWaistStyle starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Front Waist Style
                ReDim udtOptions.FWaistStyle(udtCount.FWaistStyle)
                ' Tracing count 3 with 'Low,Mid,High,': the commas at 4, 8 and 13 give Mid(1, 3) =
                ' 'Low', Mid(5, 3) = 'Mid' and Mid(9, 4) = 'High'.
                If udtCount.FWaistStyle > 0 Then
                    If Not IsDBNull(dr("FWaistStyle")) Then
                        If udtCount.FWaistStyle = 1 Then
                            udtOptions.FWaistStyle(0) = dr("FWaistStyle")
                        Else
                            sList = dr("FWaistStyle")
                            For iCount = 0 To udtCount.FWaistStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.FWaistStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' BWaistStyle starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Back Waist Style
                ReDim udtOptions.BWaistStyle(udtCount.BWaistStyle)
                ' Letter case is kept as stored, since Mid copies characters unchanged.
                If udtCount.BWaistStyle > 0 Then
                    If Not IsDBNull(dr("BWaistStyle")) Then
                        If udtCount.BWaistStyle = 1 Then
                            udtOptions.BWaistStyle(0) = dr("BWaistStyle")
                        Else
                            sList = dr("BWaistStyle")
                            For iCount = 0 To udtCount.BWaistStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.BWaistStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' FCrotchCurve starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Front Crotch Curve
                ReDim udtOptions.FCrotchCurve(udtCount.FCrotchCurve)
                ' Each call rebuilds FCrotchCurve from scratch through the ReDim above, so entries
                ' from a previously loaded style never survive once a row is found.
                If udtCount.FCrotchCurve > 0 Then
                    If Not IsDBNull(dr("FCrotchCurve")) Then
                        If udtCount.FCrotchCurve = 1 Then
                            udtOptions.FCrotchCurve(0) = dr("FCrotchCurve")
                        Else
                            sList = dr("FCrotchCurve")
                            For iCount = 0 To udtCount.FCrotchCurve - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.FCrotchCurve(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' BCrotchCurve starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Back Crotch Curve
                ReDim udtOptions.BCrotchCurve(udtCount.BCrotchCurve)
                ' A count of 4 with only 'A,B,' gives 'A', 'B', 'B', 'A'. The third pass finds no
                ' comma and repeats 'B', then the fourth pass restarts at 1 because iEndPos became
                ' 0.
                If udtCount.BCrotchCurve > 0 Then
                    If Not IsDBNull(dr("BCrotchCurve")) Then
                        If udtCount.BCrotchCurve = 1 Then
                            udtOptions.BCrotchCurve(0) = dr("BCrotchCurve")
                        Else
                            sList = dr("BCrotchCurve")
                            For iCount = 0 To udtCount.BCrotchCurve - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.BCrotchCurve(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' CrotchCut starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Crotch Cut
                ReDim udtOptions.CrotchCut(udtCount.CrotchCut)
                ' The CrotchCut slot at index udtCount.CrotchCut is never written and holds the
                ' array's default value.
                If udtCount.CrotchCut > 0 Then
                    If Not IsDBNull(dr("CrotchCut")) Then
                        If udtCount.CrotchCut = 1 Then
                            udtOptions.CrotchCut(0) = dr("CrotchCut")
                        Else
                            sList = dr("CrotchCut")
                            For iCount = 0 To udtCount.CrotchCut - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.CrotchCut(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Collar Style
                sList = ""
                ' The sList reset just above and these resets prepare CollarStyle's scan.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Collar Style
                ReDim udtOptions.CollarStyle(udtCount.CollarStyle)
                ' Tracing count 2 with 'ab,c,': pass one takes Mid(1, 3 - 1) = 'ab', and pass two
                ' starts at 4 and takes Mid(4, 5 - 4) = 'c'.
                If udtCount.CollarStyle > 0 Then
                    If Not IsDBNull(dr("CollarStyle")) Then
                        If udtCount.CollarStyle = 1 Then
                            udtOptions.CollarStyle(0) = dr("CollarStyle")
                        Else
                            sList = dr("CollarStyle")
                            For iCount = 0 To udtCount.CollarStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.CollarStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Collar Roll Type
                sList = ""
                ' CollarRollType starts from cleared scan state, before its ReDim.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                ' The ReDim bound is the count itself, so a count of 1 gives two slots, 0 and 1,
                ' and only slot 0 is filled.
                ReDim udtOptions.CollarRollType(udtCount.CollarRollType)
                If udtCount.CollarRollType > 0 Then
                    If Not IsDBNull(dr("CollarRollType")) Then
                        If udtCount.CollarRollType = 1 Then
                            udtOptions.CollarRollType(0) = dr("CollarRollType")
                        Else
                            sList = dr("CollarRollType")
                            For iCount = 0 To udtCount.CollarRollType - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.CollarRollType(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Shawl Type
                sList = ""
                ' ShawlType starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Shawl Type
                ReDim udtOptions.ShawlType(udtCount.ShawlType)
                ' ShawlType uses its own udtCount member; it does not depend on the collar values
                ' loaded just before.
                If udtCount.ShawlType > 0 Then
                    If Not IsDBNull(dr("ShawlType")) Then
                        If udtCount.ShawlType = 1 Then
                            udtOptions.ShawlType(0) = dr("ShawlType")
                        Else
                            sList = dr("ShawlType")
                            For iCount = 0 To udtCount.ShawlType - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.ShawlType(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Notch Type
                sList = ""
                ' NotchType starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                ' If udtCount.NotchType is 0, the ReDim leaves one default slot, and the test
                ' below skips both the null check and the read of the column.
                ReDim udtOptions.NotchType(udtCount.NotchType)
                If udtCount.NotchType > 0 Then
                    If Not IsDBNull(dr("NotchType")) Then
                        If udtCount.NotchType = 1 Then
                            udtOptions.NotchType(0) = dr("NotchType")
                        Else
                            sList = dr("NotchType")
                            For iCount = 0 To udtCount.NotchType - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.NotchType(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Sleeve Style
                sList = ""
                ' SleeveStyle starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Sleeve Style
                ReDim udtOptions.SleeveStyle(udtCount.SleeveStyle)
                ' A count of 2 with 'S,' stored yields 'S' in slot 0. Pass two starts at 3, past
                ' the 2-character text, so 'S' is repeated in slot 1.
                If udtCount.SleeveStyle > 0 Then
                    If Not IsDBNull(dr("SleeveStyle")) Then
                        If udtCount.SleeveStyle = 1 Then
                            udtOptions.SleeveStyle(0) = dr("SleeveStyle")
                        Else
                            sList = dr("SleeveStyle")
                            For iCount = 0 To udtCount.SleeveStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.SleeveStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Sleeve Cuff
                sList = ""
                ' SleeveCuff starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Sleeve Cuff
                ReDim udtOptions.SleeveCuff(udtCount.SleeveCuff)
                ' Slot values come only from the text between commas, so a trailing comma adds no
                ' extra entry: 'A,B,' with a count of 2 gives exactly 'A' and 'B'.
                If udtCount.SleeveCuff > 0 Then
                    If Not IsDBNull(dr("SleeveCuff")) Then
                        If udtCount.SleeveCuff = 1 Then
                            udtOptions.SleeveCuff(0) = dr("SleeveCuff")
                        Else
                            sList = dr("SleeveCuff")
                            For iCount = 0 To udtCount.SleeveCuff - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.SleeveCuff(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Sleeve Placket
                sList = ""
                ' SleevePlacket starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Sleeve Placket
                ReDim udtOptions.SleevePlacket(udtCount.SleevePlacket)
                ' A leading comma gives an empty first token: ',A,' with a count of 2 stores ''
                ' and then 'A'.
                If udtCount.SleevePlacket > 0 Then
                    If Not IsDBNull(dr("SleevePlacket")) Then
                        If udtCount.SleevePlacket = 1 Then
                            udtOptions.SleevePlacket(0) = dr("SleevePlacket")
                        Else
                            sList = dr("SleevePlacket")
                            For iCount = 0 To udtCount.SleevePlacket - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.SleevePlacket(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Sleeve Hemline Shape
                sList = ""
                ' SleeveHemShape starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Sleeve Hemline Shape
                ReDim udtOptions.SleeveHemShape(udtCount.SleeveHemShape)
                ' A null SleeveHemShape column with a positive count leaves the array all
                ' defaults, just like a count of 0, but it has count + 1 slots instead of one.
                If udtCount.SleeveHemShape > 0 Then
                    If Not IsDBNull(dr("SleeveHemShape")) Then
                        If udtCount.SleeveHemShape = 1 Then
                            udtOptions.SleeveHemShape(0) = dr("SleeveHemShape")
                        Else
                            sList = dr("SleeveHemShape")
                            For iCount = 0 To udtCount.SleeveHemShape - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.SleeveHemShape(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Sleeve Godet Style
                sList = ""
                ' SleeveGodetStyle starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Sleeve Godet Style
                ReDim udtOptions.SleeveGodetStyle(udtCount.SleeveGodetStyle)
                ' With count 3 and 'A,B,C,', the starts are 1, 3 and 5 and the commas are at 2, 4
                ' and 6, so each pass takes a length of 1.
                If udtCount.SleeveGodetStyle > 0 Then
                    If Not IsDBNull(dr("SleeveGodetStyle")) Then
                        If udtCount.SleeveGodetStyle = 1 Then
                            udtOptions.SleeveGodetStyle(0) = dr("SleeveGodetStyle")
                        Else
                            sList = dr("SleeveGodetStyle")
                            For iCount = 0 To udtCount.SleeveGodetStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.SleeveGodetStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Sleeve Seam
                sList = ""
                ' SleeveSeam starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Sleeve Seam
                ReDim udtOptions.SleeveSeam(udtCount.SleeveSeam)
                ' Tokens beyond the SleeveSeam count are skipped without any error, so a shorter
                ' count simply truncates the list.
                If udtCount.SleeveSeam > 0 Then
                    If Not IsDBNull(dr("SleeveSeam")) Then
                        If udtCount.SleeveSeam = 1 Then
                            udtOptions.SleeveSeam(0) = dr("SleeveSeam")
                        Else
                            sList = dr("SleeveSeam")
                            For iCount = 0 To udtCount.SleeveSeam - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.SleeveSeam(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Raglan Style
                sList = ""
                ' RaglanStyle starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Raglan Style
                ReDim udtOptions.RaglanStyle(udtCount.RaglanStyle)
                ' RaglanStyle uses the single-value branch when its count is 1, storing the column
                ' text exactly as it is.
                If udtCount.RaglanStyle > 0 Then
                    If Not IsDBNull(dr("RaglanStyle")) Then
                        If udtCount.RaglanStyle = 1 Then
                            udtOptions.RaglanStyle(0) = dr("RaglanStyle")
                        Else
                            sList = dr("RaglanStyle")
                            For iCount = 0 To udtCount.RaglanStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.RaglanStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Number of Tiers
                sList = ""
                ' NumTiers starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Number of Tiers
                ReDim udtOptions.NumTiers(udtCount.NumTiers)
                ' NumTiers tokens are stored as the text found between commas. With '2,3,' and a
                ' count of 2, the slots get '2' and '3'.
                If udtCount.NumTiers > 0 Then
                    If Not IsDBNull(dr("NumTiers")) Then
                        If udtCount.NumTiers = 1 Then
                            udtOptions.NumTiers(0) = dr("NumTiers")
                        Else
                            sList = dr("NumTiers")
                            For iCount = 0 To udtCount.NumTiers - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.NumTiers(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Number of Gores
                sList = ""
                ' NumGores starts from cleared scan state, then gets its ReDim.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                ' This ReDim sits after the resets rather than before them, which makes no
                ' difference because neither touches the other's data.
                ReDim udtOptions.NumGores(udtCount.NumGores)
                If udtCount.NumGores > 0 Then
                    If Not IsDBNull(dr("NumGores")) Then
                        If udtCount.NumGores = 1 Then
                            udtOptions.NumGores(0) = dr("NumGores")
                        Else
                            sList = dr("NumGores")
                            For iCount = 0 To udtCount.NumGores - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.NumGores(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Skirt Length
                sList = ""
                ' SkirtLenOption starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                ' The SkirtLenOption array is rebuilt from its count each time a row is found, so
                ' growing or shrinking the count takes effect on the next call.
                ReDim udtOptions.SkirtLenOption(udtCount.SkirtLenOption)
                If udtCount.SkirtLenOption > 0 Then
                    If Not IsDBNull(dr("SkirtLenOption")) Then
                        If udtCount.SkirtLenOption = 1 Then
                            udtOptions.SkirtLenOption(0) = dr("SkirtLenOption")
                        Else
                            sList = dr("SkirtLenOption")
                            For iCount = 0 To udtCount.SkirtLenOption - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.SkirtLenOption(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Sheath Length
                sList = ""
                ' SheathLenOption starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                ' Tracing count 2 with 'AB,CDE,': pass one takes Mid(1, 2) = 'AB', and pass two
                ' starts at 4, finds the comma at 7 and takes Mid(4, 3) = 'CDE'.
                ReDim udtOptions.SheathLenOption(udtCount.SheathLenOption)
                If udtCount.SheathLenOption > 0 Then
                    If Not IsDBNull(dr("SheathLenOption")) Then
                        If udtCount.SheathLenOption = 1 Then
                            udtOptions.SheathLenOption(0) = dr("SheathLenOption")
                        Else
                            sList = dr("SheathLenOption")
                            For iCount = 0 To udtCount.SheathLenOption - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.SheathLenOption(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Pant Length
                sList = ""
                ' PantLenOption starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                ' Like every column here, PantLenOption is read only when its count is above zero
                ' and the column is not null.
                ReDim udtOptions.PantLenOption(udtCount.PantLenOption)
                If udtCount.PantLenOption > 0 Then
                    If Not IsDBNull(dr("PantLenOption")) Then
                        If udtCount.PantLenOption = 1 Then
                            udtOptions.PantLenOption(0) = dr("PantLenOption")
                        Else
                            sList = dr("PantLenOption")
                            For iCount = 0 To udtCount.PantLenOption - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.PantLenOption(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Sleeve Length
                sList = ""
                ' SleeveLenOption starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                ' The SleeveLenOption text must end each token with a comma for every slot to get
                ' its own value. Otherwise the last slot repeats the token before it.
                ReDim udtOptions.SleeveLenOption(udtCount.SleeveLenOption)
                If udtCount.SleeveLenOption > 0 Then
                    If Not IsDBNull(dr("SleeveLenOption")) Then
                        If udtCount.SleeveLenOption = 1 Then
                            udtOptions.SleeveLenOption(0) = dr("SleeveLenOption")
                        Else
                            sList = dr("SleeveLenOption")
                            For iCount = 0 To udtCount.SleeveLenOption - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.SleeveLenOption(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Peplum Style
                sList = ""
                ' PeplumStyle starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Peplum Style
                ReDim udtOptions.PeplumStyle(udtCount.PeplumStyle)
                ' PeplumStyle with a count of 1 keeps the raw column text. With any larger count,
                ' the same text is split and each piece is stored without surrounding commas.
                If udtCount.PeplumStyle > 0 Then
                    If Not IsDBNull(dr("PeplumStyle")) Then
                        If udtCount.PeplumStyle = 1 Then
                            udtOptions.PeplumStyle(0) = dr("PeplumStyle")
                        Else
                            sList = dr("PeplumStyle")
                            For iCount = 0 To udtCount.PeplumStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.PeplumStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Styleline
                sList = ""
                ' Styleline starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Styleline
                ReDim udtOptions.Styleline(udtCount.Styleline)
                ' The Styleline column and member share the exact name, letter case included. The
                ' DataRow lookup by name is case-insensitive when no column differs only in case.
                If udtCount.Styleline > 0 Then
                    If Not IsDBNull(dr("Styleline")) Then
                        If udtCount.Styleline = 1 Then
                            udtOptions.Styleline(0) = dr("Styleline")
                        Else
                            sList = dr("Styleline")
                            For iCount = 0 To udtCount.Styleline - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.Styleline(iCount) = sToken
                            Next
                        End If
                    End If
                End If

                'Upper Pocket
                sList = ""
                ' UPocket starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                ' For UPocket with a count of 5, the array gets indexes 0 to 5, and the loop below
                ' writes 0 to 4.
                ReDim udtOptions.UPocket(udtCount.UPocket)
                If udtCount.UPocket > 0 Then
                    If Not IsDBNull(dr("UPocket")) Then
                        If udtCount.UPocket = 1 Then
                            udtOptions.UPocket(0) = dr("UPocket")
                        Else
                            sList = dr("UPocket")
                            For iCount = 0 To udtCount.UPocket - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.UPocket(iCount) = sToken
                            Next
                        End If
                    End If
                End If

                'Lower Pocket
                sList = ""
                ' LPocket starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                ' LPocket is loaded independently of UPocket; neither count affects the other.
                ReDim udtOptions.LPocket(udtCount.LPocket)
                If udtCount.LPocket > 0 Then
                    If Not IsDBNull(dr("LPocket")) Then
                        If udtCount.LPocket = 1 Then
                            udtOptions.LPocket(0) = dr("LPocket")
                        Else
                            sList = dr("LPocket")
                            For iCount = 0 To udtCount.LPocket - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.LPocket(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Hemline Treatment
                sList = ""
                ' HemlineTreatment starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Hemline Treatment
                ReDim udtOptions.HemlineTreatment(udtCount.HemlineTreatment)
                ' With a count of 2 and 'A,,' stored, the slots get 'A' and then an empty string,
                ' because the second pass finds the comma at 3 straight away.
                If udtCount.HemlineTreatment > 0 Then
                    If Not IsDBNull(dr("HemlineTreatment")) Then
                        If udtCount.HemlineTreatment = 1 Then
                            udtOptions.HemlineTreatment(0) = dr("HemlineTreatment")
                        Else
                            sList = dr("HemlineTreatment")
                            For iCount = 0 To udtCount.HemlineTreatment - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.HemlineTreatment(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Hemline Sweep
                sList = ""
                ' HemlineSweep starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Hemline Sweep
                ReDim udtOptions.HemlineSweep(udtCount.HemlineSweep)
                ' Only the first row matched by the style name feeds HemlineSweep, as with every
                ' column.
                If udtCount.HemlineSweep > 0 Then
                    If Not IsDBNull(dr("HemlineSweep")) Then
                        If udtCount.HemlineSweep = 1 Then
                            udtOptions.HemlineSweep(0) = dr("HemlineSweep")
                        Else
                            sList = dr("HemlineSweep")
                            For iCount = 0 To udtCount.HemlineSweep - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.HemlineSweep(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Front Hem Shape
                sList = ""
                ' FHemShape starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                ' If an exception is raised while FHemShape is being split, this array keeps the
                ' slots written so far, and every later column keeps its earlier values.
                ReDim udtOptions.FHemShape(udtCount.FHemShape)
                If udtCount.FHemShape > 0 Then
                    If Not IsDBNull(dr("FHemShape")) Then
                        If udtCount.FHemShape = 1 Then
                            udtOptions.FHemShape(0) = dr("FHemShape")
                        Else
                            sList = dr("FHemShape")
                            For iCount = 0 To udtCount.FHemShape - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.FHemShape(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Leg Cut
                sList = ""
                ' LegCut starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                ' A count of 3 with 'A,B' stores 'A', then 'A' again, because 'B' has no comma
                ' after it. The third pass restarts at 1 and reads 'A' once more.
                ReDim udtOptions.LegCut(udtCount.LegCut)
                If udtCount.LegCut > 0 Then
                    If Not IsDBNull(dr("LegCut")) Then
                        If udtCount.LegCut = 1 Then
                            udtOptions.LegCut(0) = dr("LegCut")
                        Else
                            sList = dr("LegCut")
                            For iCount = 0 To udtCount.LegCut - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.LegCut(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Pants Hemline
                sList = ""
                ' PantsHemline starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                ' The PantsHemline array is resized before its column is checked, so a null column
                ' still replaces the previous contents with defaults.
                ReDim udtOptions.PantsHemline(udtCount.PantsHemline)
                If udtCount.PantsHemline > 0 Then
                    If Not IsDBNull(dr("PantsHemline")) Then
                        If udtCount.PantsHemline = 1 Then
                            udtOptions.PantsHemline(0) = dr("PantsHemline")
                        Else
                            sList = dr("PantsHemline")
                            For iCount = 0 To udtCount.PantsHemline - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.PantsHemline(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Strap Style
                sList = ""
                ' StrapStyle starts from cleared scan state.
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                ' StrapStyle is split on commas only; other punctuation, such as semicolons, stays
                ' inside the tokens.
                ReDim udtOptions.StrapStyle(udtCount.StrapStyle)
                If udtCount.StrapStyle > 0 Then
                    If Not IsDBNull(dr("StrapStyle")) Then
                        If udtCount.StrapStyle = 1 Then
                            udtOptions.StrapStyle(0) = dr("StrapStyle")
                        Else
                            sList = dr("StrapStyle")
                            For iCount = 0 To udtCount.StrapStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.StrapStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Train Style
                If udtGlobal.BodyType = 0 Then
                    ' The resets and the TrainStyle array are touched only when udtGlobal.BodyType
                    ' is 0. For any other body type, udtOptions.TrainStyle is not resized and
                    ' keeps whatever it held before the call, and the TrainStyle column is not
                    ' read.
                    sList = ""
                    sToken = ""
                    iEndPos = 0
                    iStartPos = 0
                    'Train Style
                    ReDim udtOptions.TrainStyle(udtCount.TrainStyle)
                    ' When BodyType is 0, TrainStyle follows the usual rules. A count of 2 with
                    ' 'A,B,' gives 'A' and 'B'.
                    If udtCount.TrainStyle > 0 Then
                        If Not IsDBNull(dr("TrainStyle")) Then
                            If udtCount.TrainStyle = 1 Then
                                udtOptions.TrainStyle(0) = dr("TrainStyle")
                            Else
                                sList = dr("TrainStyle")
                                For iCount = 0 To udtCount.TrainStyle - 1
                                    'Get the next token in the options field
                                    If iStartPos = 0 Then
                                        iStartPos = 1
                                    Else
                                        iStartPos = iEndPos + 1
                                    End If
                                    iEndPos = InStr(iStartPos, sList, ",")
                                    If iEndPos > 0 Then
                                        sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                    End If
                                    'Add the token to the array
                                    udtOptions.TrainStyle(iCount) = sToken
                                Next
                            End If
                        End If
                    End If
                End If
                ' This reset sits outside the BodyType test, so the scan state is cleared for
                ' SkirtWrapShape whichever way that test went.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Skirt Wrap Shape
                ReDim udtOptions.SkirtWrapShape(udtCount.SkirtWrapShape)
                ' SkirtWrapShape is always resized when a row is found, unlike TrainStyle just
                ' above.
                If udtCount.SkirtWrapShape > 0 Then
                    If Not IsDBNull(dr("SkirtWrapShape")) Then
                        If udtCount.SkirtWrapShape = 1 Then
                            udtOptions.SkirtWrapShape(0) = dr("SkirtWrapShape")
                        Else
                            sList = dr("SkirtWrapShape")
                            For iCount = 0 To udtCount.SkirtWrapShape - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.SkirtWrapShape(iCount) = sToken
                            Next
                        End If
                    End If
                End If

                ' SkirtFlounce starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Skirt Flounce
                ReDim udtOptions.SkirtFlounce(udtCount.SkirtFlounce)
                ' With a count of 1, a SkirtFlounce value of 'A' is copied to slot 0 and slot 1
                ' stays at its default.
                If udtCount.SkirtFlounce > 0 Then
                    If Not IsDBNull(dr("SkirtFlounce")) Then
                        If udtCount.SkirtFlounce = 1 Then
                            udtOptions.SkirtFlounce(0) = dr("SkirtFlounce")
                        Else
                            sList = dr("SkirtFlounce")
                            For iCount = 0 To udtCount.SkirtFlounce - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.SkirtFlounce(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' LeotardLegStyle starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Leotard Leg Style
                ReDim udtOptions.LeotardLegStyle(udtCount.LeotardLegStyle)
                ' Tracing count 2 with 'AA,BB,': the commas at 3 and 6 give Mid(1, 2) = 'AA' and
                ' Mid(4, 2) = 'BB'.
                If udtCount.LeotardLegStyle > 0 Then
                    If Not IsDBNull(dr("LeotardLegStyle")) Then
                        If udtCount.LeotardLegStyle = 1 Then
                            udtOptions.LeotardLegStyle(0) = dr("LeotardLegStyle")
                        Else
                            sList = dr("LeotardLegStyle")
                            For iCount = 0 To udtCount.LeotardLegStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.LeotardLegStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' MidriffStyle starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Midriff Style
                ReDim udtOptions.MidriffStyle(udtCount.MidriffStyle)
                ' An empty MidriffStyle value that is not null, with a count above 1, finds no
                ' comma on any pass, so every slot receives the cleared empty sToken.
                If udtCount.MidriffStyle > 0 Then
                    If Not IsDBNull(dr("MidriffStyle")) Then
                        If udtCount.MidriffStyle = 1 Then
                            udtOptions.MidriffStyle(0) = dr("MidriffStyle")
                        Else
                            sList = dr("MidriffStyle")
                            For iCount = 0 To udtCount.MidriffStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.MidriffStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If

                ' These resets prepare the KimonoStyle scan, the one block here with no label
                ' comment.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0

                ' KimonoStyle is sized and filled by the same rules as its neighbours, from the
                ' column of the same name.
                ReDim udtOptions.KimonoStyle(udtCount.KimonoStyle)
                If udtCount.KimonoStyle > 0 Then
                    If Not IsDBNull(dr("KimonoStyle")) Then
                        If udtCount.KimonoStyle = 1 Then
                            udtOptions.KimonoStyle(0) = dr("KimonoStyle")
                        Else
                            sList = dr("KimonoStyle")
                            For iCount = 0 To udtCount.KimonoStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.KimonoStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' YokeSeam starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Yoke Seam
                ReDim udtOptions.YokeSeam(udtCount.YokeSeam)
                ' YokeSeam is separate from the UYoke and LYoke arrays loaded earlier; each has
                ' its own count and column.
                If udtCount.YokeSeam > 0 Then
                    If Not IsDBNull(dr("YokeSeam")) Then
                        If udtCount.YokeSeam = 1 Then
                            udtOptions.YokeSeam(0) = dr("YokeSeam")
                        Else
                            sList = dr("YokeSeam")
                            For iCount = 0 To udtCount.YokeSeam - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.YokeSeam(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' YokeStyle starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Yoke Style
                ReDim udtOptions.YokeStyle(udtCount.YokeStyle)
                ' A count of 3 with 'A,B,C' gives 'A', 'B' and then 'B' again, because the final
                ' 'C' has no comma after it.
                If udtCount.YokeStyle > 0 Then
                    If Not IsDBNull(dr("YokeStyle")) Then
                        If udtCount.YokeStyle = 1 Then
                            udtOptions.YokeStyle(0) = dr("YokeStyle")
                        Else
                            sList = dr("YokeStyle")
                            For iCount = 0 To udtCount.YokeStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.YokeStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' WaistFit starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Waist Fit
                ReDim udtOptions.WaistFit(udtCount.WaistFit)
                ' WaistFit's ReDim runs only inside the found-row branch, so when no row exists
                ' the array keeps whatever an earlier call left.
                If udtCount.WaistFit > 0 Then
                    If Not IsDBNull(dr("WaistFit")) Then
                        If udtCount.WaistFit = 1 Then
                            udtOptions.WaistFit(0) = dr("WaistFit")
                        Else
                            sList = dr("WaistFit")
                            For iCount = 0 To udtCount.WaistFit - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.WaistFit(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' Pleats starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Pleats
                ReDim udtOptions.Pleats(udtCount.Pleats)
                ' With a count of 2 and 'X,Y,Z,', Pleats gets 'X' and 'Y'. The remaining 'Z,' is
                ' never scanned.
                If udtCount.Pleats > 0 Then
                    If Not IsDBNull(dr("Pleats")) Then
                        If udtCount.Pleats = 1 Then
                            udtOptions.Pleats(0) = dr("Pleats")
                        Else
                            sList = dr("Pleats")
                            For iCount = 0 To udtCount.Pleats - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.Pleats(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' BraAccessibility starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Bra Accessibility
                ReDim udtOptions.BraAccessibility(udtCount.BraAccessibility)
                ' A count of 1 stores the whole value. With 'A,B,' stored, slot 0 would hold
                ' 'A,B,' rather than 'A'.
                If udtCount.BraAccessibility > 0 Then
                    If Not IsDBNull(dr("BraAccessibility")) Then
                        If udtCount.BraAccessibility = 1 Then
                            udtOptions.BraAccessibility(0) = dr("BraAccessibility")
                        Else
                            sList = dr("BraAccessibility")
                            For iCount = 0 To udtCount.BraAccessibility - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.BraAccessibility(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' BraCupCut starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Bra Cup Cut
                ReDim udtOptions.BraCupCut(udtCount.BraCupCut)
                ' BraCupCut's loop writes one slot per pass whether or not a new comma was found,
                ' so every slot below the count is assigned.
                If udtCount.BraCupCut > 0 Then
                    If Not IsDBNull(dr("BraCupCut")) Then
                        If udtCount.BraCupCut = 1 Then
                            udtOptions.BraCupCut(0) = dr("BraCupCut")
                        Else
                            sList = dr("BraCupCut")
                            For iCount = 0 To udtCount.BraCupCut - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.BraCupCut(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' NumCupSeams starts from cleared scan state.
                sList = ""
                sToken = ""
                ' iEndpos differs only in letter case. Visual Basic names are case-insensitive, so
                ' this is the same iEndPos variable.
                iEndpos = 0
                iStartPos = 0
                'Number of Cup Seams
                ReDim udtOptions.NumCupSeams(udtCount.NumCupSeams)
                ' NumCupSeams values stay text after splitting; '4,6,' with a count of 2 stores
                ' '4' and '6'.
                If udtCount.NumCupSeams > 0 Then
                    If Not IsDBNull(dr("NumCupSeams")) Then
                        If udtCount.NumCupSeams = 1 Then
                            udtOptions.NumCupSeams(0) = dr("NumCupSeams")
                        Else
                            sList = dr("NumCupSeams")
                            For iCount = 0 To udtCount.NumCupSeams - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.NumCupSeams(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' LowerBraBand starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Lower Bra Band
                ReDim udtOptions.LowerBraBand(udtCount.LowerBraBand)
                ' If the LowerBraBand column were absent and the count positive, the indexer would
                ' throw. Loading would then stop with this array all defaults and the later arrays
                ' untouched.
                If udtCount.LowerBraBand > 0 Then
                    If Not IsDBNull(dr("LowerBraBand")) Then
                        If udtCount.LowerBraBand = 1 Then
                            udtOptions.LowerBraBand(0) = dr("LowerBraBand")
                        Else
                            sList = dr("LowerBraBand")
                            For iCount = 0 To udtCount.LowerBraBand - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.LowerBraBand(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' BraClosure starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Bra Closure
                ReDim udtOptions.BraClosure(udtCount.BraClosure)
                ' BraClosure is separate from the UClosure, LClosure and BClosure arrays loaded
                ' earlier.
                If udtCount.BraClosure > 0 Then
                    If Not IsDBNull(dr("BraClosure")) Then
                        If udtCount.BraClosure = 1 Then
                            udtOptions.BraClosure(0) = dr("BraClosure")
                        Else
                            sList = dr("BraClosure")
                            For iCount = 0 To udtCount.BraClosure - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.BraClosure(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' BraCupShape starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Bra Cup Shape
                ReDim udtOptions.BraCupShape(udtCount.BraCupShape)
                ' Tracing count 3 with 'A,BB,CCC,': the starts are 1, 3 and 6 and the commas are
                ' at 2, 5 and 9, giving lengths 1, 2 and 3.
                If udtCount.BraCupShape > 0 Then
                    If Not IsDBNull(dr("BraCupShape")) Then
                        If udtCount.BraCupShape = 1 Then
                            udtOptions.BraCupShape(0) = dr("BraCupShape")
                        Else
                            sList = dr("BraCupShape")
                            For iCount = 0 To udtCount.BraCupShape - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.BraCupShape(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' UCupStyle starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Upper Cup Style
                ReDim udtOptions.UCupStyle(udtCount.UCupStyle)
                ' UCupStyle with a count of 0 yields one default slot, whatever the column holds.
                If udtCount.UCupStyle > 0 Then
                    If Not IsDBNull(dr("UCupStyle")) Then
                        If udtCount.UCupStyle = 1 Then
                            udtOptions.UCupStyle(0) = dr("UCupStyle")
                        Else
                            sList = dr("UCupStyle")
                            For iCount = 0 To udtCount.UCupStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.UCupStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' BraBackStyle starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Bra Back Style
                ReDim udtOptions.BraBackStyle(udtCount.BraBackStyle)
                ' Spaces around BraBackStyle tokens survive: 'A , B,' gives 'A ' and ' B'.
                If udtCount.BraBackStyle > 0 Then
                    If Not IsDBNull(dr("BraBackStyle")) Then
                        If udtCount.BraBackStyle = 1 Then
                            udtOptions.BraBackStyle(0) = dr("BraBackStyle")
                        Else
                            sList = dr("BraBackStyle")
                            For iCount = 0 To udtCount.BraBackStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.BraBackStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' CrotchPanel starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Crotch Panel
                ReDim udtOptions.CrotchPanel(udtCount.CrotchPanel)
                ' CrotchPanel is independent of the CrotchCut array loaded earlier; each reads its
                ' own column and count.
                If udtCount.CrotchPanel > 0 Then
                    If Not IsDBNull(dr("CrotchPanel")) Then
                        If udtCount.CrotchPanel = 1 Then
                            udtOptions.CrotchPanel(0) = dr("CrotchPanel")
                        Else
                            sList = dr("CrotchPanel")
                            For iCount = 0 To udtCount.CrotchPanel - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.CrotchPanel(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                ' PantyStyle starts from cleared scan state.
                sList = ""
                sToken = ""
                iEndPos = 0
                iStartPos = 0
                'Panty Style
                ReDim udtOptions.PantyStyle(udtCount.PantyStyle)
                ' With a count of 2 and 'A,B,', PantyStyle gets 'A' and 'B', and slot 2 keeps its
                ' default.
                If udtCount.PantyStyle > 0 Then
                    If Not IsDBNull(dr("PantyStyle")) Then
                        If udtCount.PantyStyle = 1 Then
                            udtOptions.PantyStyle(0) = dr("PantyStyle")
                        Else
                            sList = dr("PantyStyle")
                            For iCount = 0 To udtCount.PantyStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.PantyStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Silhouette
                sList = ""
                ' Silhouette starts from cleared scan state; iEndpos on the next line is the same
                ' variable as iEndPos.
                sToken = ""
                iEndpos = 0
                iStartPos = 0
                ' The Silhouette array is resized to count + 1 slots before its column is
                ' examined.
                ReDim udtOptions.Silhouette(udtCount.Silhouette)
                If udtCount.Silhouette > 0 Then
                    If Not IsDBNull(dr("Silhouette")) Then
                        If udtCount.Silhouette = 1 Then
                            udtOptions.Silhouette(0) = dr("Silhouette")
                        Else
                            sList = dr("Silhouette")
                            For iCount = 0 To udtCount.Silhouette - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.Silhouette(iCount) = sToken
                            Next
                        End If
                    End If
                End If
                'Leotard Style
                sList = ""
                ' LeotardStyle starts from cleared scan state; iEndpos again names the iEndPos
                ' variable.
                sToken = ""
                iEndpos = 0
                iStartPos = 0
                ' LeotardStyle is the last column loaded. Once it is done, every udtOptions array
                ' handled above reflects this style's row.
                ReDim udtOptions.LeotardStyle(udtCount.LeotardStyle)
                If udtCount.LeotardStyle > 0 Then
                    If Not IsDBNull(dr("LeotardStyle")) Then
                        If udtCount.LeotardStyle = 1 Then
                            udtOptions.LeotardStyle(0) = dr("LeotardStyle")
                        Else
                            sList = dr("LeotardStyle")
                            For iCount = 0 To udtCount.LeotardStyle - 1
                                'Get the next token in the options field
                                If iStartPos = 0 Then
                                    iStartPos = 1
                                Else
                                    iStartPos = iEndPos + 1
                                End If
                                iEndPos = InStr(iStartPos, sList, ",")
                                If iEndPos > 0 Then
                                    sToken = Mid(sList, iStartPos, iEndPos - iStartPos)
                                End If
                                'Add the token to the array
                                udtOptions.LeotardStyle(iCount) = sToken
                            Next
                        End If
                    End If
                End If
            End If

        Catch excError As Exception
            ' Any exception from the query, a missing column or a failed conversion lands here.
            ' Arrays already processed keep their new contents, the one in progress may be part
            ' filled, and later ones keep their earlier values. GetCurrentMethod.Name passes this
            ' routine's name to GeneralError.
            GeneralError(GetCurrentMethod.Name, excError)
        Finally
            ' dt is disposed whether loading succeeded, failed or found no row. The tree setup
            ' below runs after this in every case.
            dt.Dispose()
        End Try

        'Set up the style option tree
        Select Case giGarmentType
            ' The tree routine is chosen from giGarmentType, not from the loaded row, and it runs
            ' even when no row matched or loading failed. For example, eGarmentType.Pants calls
            ' SetPantStyleTree.
            Case eGarmentType.Pants
                SetPantStyleTree()
            ' A Skirt garment type calls SetSkirtStyleTree once the options have been loaded.
            Case eGarmentType.Skirt
                SetSkirtStyleTree()
            Case eGarmentType.Jumpsuit
                SetJumpsuitStyleTree()
            Case eGarmentType.Foundation
                SetFoundationStyleTree()
            Case eGarmentType.Activewear
                SetActivewearStyleTree()
            Case eGarmentType.Swimwear
                SetSwimwearStyleTree()
            ' Any eGarmentType value not listed above falls through to SetStyleOptionsTree.
            Case Else
                SetStyleOptionsTree()
        End Select

    End Sub

End Module
