' Copies the saved combo-box counts for the current style from the StyleComboCounts table of the
' styles database into the shared udtCount structure. The routine takes its lookup key from
' udtStyle.StyleName and its body type from udtGlobal, so both must be set before it is called.
' Only the first matching row is read. A NULL column leaves the matching udtCount field unchanged,
' so values from an earlier load can persist. Errors go to GeneralError and are not rethrown.
Imports System.Data.SqlServerCe
Imports System.Reflection

Module modStyleCounts
    ''' <summary>
    ''' The result is only the side effect on the module-level udtCount; callers get no return value
    ''' and cannot tell a missing row or a failure from a successful load.
    ''' </summary>
    Friend Sub LoadStyleComboCounts()

        'PURPOSE: Load the combo box counts into the count structure from the database table StyleComboCounts

        Dim BodyTypeSrc As String
        ' The connection is built before the Try. If the constructor rejects gsStylesData, that
        ' exception goes to the caller rather than to GeneralError.
        Dim CurrentConnection As SqlCeConnection = New SqlCeConnection(gsStylesData)
        Dim StyleDataTable As DataTable = New DataTable
        ' Starts as Nothing so the Finally block can tell whether the adapter was ever created.
        Dim StyleAdapter As SqlCeDataAdapter = Nothing

        Try

            ' The style name is passed as the @StyleName parameter rather than joined into the SQL
            ' text, so quotes or other characters in a name cannot alter the query.
            BodyTypeSrc = "SELECT * FROM StyleComboCounts" &
                " WHERE StyleName = @StyleName"
            StyleAdapter = New SqlCeDataAdapter(
                                     BodyTypeSrc, CurrentConnection)
            With StyleAdapter
                ' A StyleName of Nothing is sent as String.Empty, so the parameter always carries
                ' a string value. Fill opens the closed connection for the read and closes it
                ' again afterwards, so no explicit Open is needed.
                .SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, String.Empty))
                .Fill(StyleDataTable)
                If StyleDataTable.Rows.Count = 0 Then
                    ' Leaves through the Finally block with every udtCount field untouched. For
                    ' example, a style name with no saved row keeps whatever counts the previous
                    ' load set.
                    Exit Try
                End If
                ' Only row 0 is used; any further rows with the same StyleName are ignored.
                With StyleDataTable.Rows(0)

                    ' Each line copies one column only when it is not DBNull. If a stored value
                    ' cannot be converted to the field's type, the exception jumps to the Catch.
                    ' Fields assigned before it keep their new values and the rest keep their old
                    ' ones, so udtCount can end up partly updated.
                    If Not IsDBNull(.Item("UStyle")) Then udtCount.UStyle = .Item("UStyle")
                    If Not IsDBNull(.Item("LStyle")) Then udtCount.LStyle = .Item("LStyle")
                    If Not IsDBNull(.Item("ULength")) Then udtCount.ULength = .Item("ULength")
                    If Not IsDBNull(.Item("LWaist")) Then udtCount.LWaist = .Item("LWaist")
                    If Not IsDBNull(.Item("FNeckline")) Then udtCount.FNeckline = .Item("FNeckline")
                    If Not IsDBNull(.Item("BNeckline")) Then udtCount.BNeckline = .Item("BNeckline")
                    If Not IsDBNull(.Item("UClosure")) Then udtCount.UClosure = .Item("UClosure")
                    If Not IsDBNull(.Item("LClosure")) Then udtCount.LClosure = .Item("LClosure")
                    If Not IsDBNull(.Item("UYoke")) Then udtCount.UYoke = .Item("UYoke")
                    If Not IsDBNull(.Item("LYoke")) Then udtCount.LYoke = .Item("LYoke")
                    If Not IsDBNull(.Item("NumFWaistDarts")) Then udtCount.NumFWaistDarts = .Item("NumFWaistDarts")
                    If Not IsDBNull(.Item("NumBWaistDarts")) Then udtCount.NumBWaistDarts = .Item("NumBWaistDarts")
                    If Not IsDBNull(.Item("NumFTorsoDarts")) Then udtCount.NumFTorsoDarts = .Item("NumFTorsoDarts")
                    If Not IsDBNull(.Item("NumBTorsoDarts")) Then udtCount.NumBTorsoDarts = .Item("NumBTorsoDarts")
                    ' Here and on the next line the column names FrontDarts and BackDarts map onto
                    ' the fields FDarts and BDarts. Renaming either side must keep this pairing.
                    If Not IsDBNull(.Item("FrontDarts")) Then udtCount.FDarts = .Item("FrontDarts")
                    If Not IsDBNull(.Item("BackDarts")) Then udtCount.BDarts = .Item("BackDarts")
                    If Not IsDBNull(.Item("LDarts")) Then udtCount.LDarts = .Item("LDarts")
                    If Not IsDBNull(.Item("FWaistStyle")) Then udtCount.FWaistStyle = .Item("FWaistStyle")
                    If Not IsDBNull(.Item("BWaistStyle")) Then udtCount.BWaistStyle = .Item("BWaistStyle")
                    If Not IsDBNull(.Item("BCrotchCurve")) Then udtCount.BCrotchCurve = .Item("BCrotchCurve")
                    If Not IsDBNull(.Item("FCrotchCurve")) Then udtCount.FCrotchCurve = .Item("FCrotchCurve")
                    If Not IsDBNull(.Item("CrotchCut")) Then udtCount.CrotchCut = .Item("CrotchCut")
                    If Not IsDBNull(.Item("CollarStyle")) Then udtCount.CollarStyle = .Item("CollarStyle")
                    ' The check uses "CollarStyleline" and the read uses "CollarStyleLine". Both
                    ' reach the same column because DataRow name lookup falls back to a
                    ' case-insensitive match when no exact match exists.
                    If Not IsDBNull(.Item("CollarStyleline")) Then udtCount.CollarStyleLine = .Item("CollarStyleLine")
                    If Not IsDBNull(.Item("ShawlType")) Then udtCount.ShawlType = .Item("ShawlType")
                    If Not IsDBNull(.Item("NotchType")) Then udtCount.NotchType = .Item("NotchType")
                    If Not IsDBNull(.Item("CollarRollType")) Then udtCount.CollarRollType = .Item("CollarRollType")
                    If Not IsDBNull(.Item("SleeveStyle")) Then udtCount.SleeveStyle = .Item("SleeveStyle")
                    If Not IsDBNull(.Item("SleeveCuff")) Then udtCount.SleeveCuff = .Item("SleeveCuff")
                    If Not IsDBNull(.Item("SleevePlacket")) Then udtCount.SleevePlacket = .Item("SleevePlacket")
                    If Not IsDBNull(.Item("SleeveHemShape")) Then udtCount.SleeveHemShape = .Item("SleeveHemShape")
                    If Not IsDBNull(.Item("SleeveGodetStyle")) Then udtCount.SleeveGodetStyle = .Item("SleeveGodetStyle")
                    If Not IsDBNull(.Item("SleevePleat")) Then udtCount.SleevePleat = .Item("SleevePleat")
                    If Not IsDBNull(.Item("SleeveSeam")) Then udtCount.SleeveSeam = .Item("SleeveSeam")
                    If Not IsDBNull(.Item("RaglanStyle")) Then udtCount.RaglanStyle = .Item("RaglanStyle")
                    If Not IsDBNull(.Item("NumTiers")) Then udtCount.NumTiers = .Item("NumTiers")
                    If Not IsDBNull(.Item("NumGores")) Then udtCount.NumGores = .Item("NumGores")
                    If Not IsDBNull(.Item("SleeveLenOption")) Then udtCount.SleeveLenOption = .Item("SleeveLenOption")
                    If Not IsDBNull(.Item("SkirtLenOption")) Then udtCount.SkirtLenOption = .Item("SkirtLenOption")
                    If Not IsDBNull(.Item("SheathLenOption")) Then udtCount.SheathLenOption = .Item("SheathLenOption")
                    If Not IsDBNull(.Item("PantLenOption")) Then udtCount.PantLenOption = .Item("PantLenOption")
                    If Not IsDBNull(.Item("PeplumStyle")) Then udtCount.PeplumStyle = .Item("PeplumStyle")
                    If Not IsDBNull(.Item("DartStyle")) Then udtCount.DartStyle = .Item("DartStyle")
                    If Not IsDBNull(.Item("ArmholeType")) Then udtCount.ArmholeType = .Item("ArmholeType")
                    If Not IsDBNull(.Item("Styleline")) Then udtCount.Styleline = .Item("Styleline")
                    If Not IsDBNull(.Item("CbBackStyle")) Then udtCount.CbBackStyle = .Item("CbBackStyle")
                    If Not IsDBNull(.Item("InsetPleats")) Then udtCount.InsetPleats = .Item("InsetPleats")
                    If Not IsDBNull(.Item("LPocket")) Then udtCount.LPocket = .Item("LPocket")
                    If Not IsDBNull(.Item("UPocket")) Then udtCount.UPocket = .Item("UPocket")
                    If Not IsDBNull(.Item("LFlap")) Then udtCount.LFLap = .Item("LFlap")
                    If Not IsDBNull(.Item("UFlap")) Then udtCount.UFlap = .Item("UFlap")
                    If Not IsDBNull(.Item("HemlineTreatment")) Then udtCount.HemlineTreatment = .Item("HemlineTreatment")
                    If Not IsDBNull(.Item("HemlineSweep")) Then udtCount.HemlineSweep = .Item("HemlineSweep")
                    If Not IsDBNull(.Item("FHemShape")) Then udtCount.FHemShape = .Item("FHemShape")
                    If Not IsDBNull(.Item("GodetStyle")) Then udtCount.GodetStyle = .Item("GodetStyle")
                    If Not IsDBNull(.Item("LegCut")) Then udtCount.LegCut = .Item("LegCut")
                    If Not IsDBNull(.Item("PantsHemline")) Then udtCount.PantsHemline = .Item("PantsHemline")
                    If Not IsDBNull(.Item("StrapStyle")) Then udtCount.StrapStyle = .Item("StrapStyle")
                    If Not IsDBNull(.Item("TrainStyle")) Then udtCount.TrainStyle = .Item("TrainStyle")
                    If Not IsDBNull(.Item("CasingStyle")) Then udtCount.CasingStyle = .Item("CasingStyle")
                    If Not IsDBNull(.Item("SkirtWrapShape")) Then udtCount.SkirtWrapShape = .Item("SkirtWrapShape")
                    If Not IsDBNull(.Item("SkirtFlounce")) Then udtCount.SkirtFlounce = .Item("SkirtFlounce")
                    If Not IsDBNull(.Item("Silhouette")) Then udtCount.Silhouette = .Item("Silhouette")
                    If Not IsDBNull(.Item("LeotardLegStyle")) Then udtCount.LeotardLegStyle = .Item("LeotardLegStyle")
                    If Not IsDBNull(.Item("Lining")) Then udtCount.Lining = .Item("Lining")
                    If Not IsDBNull(.Item("MidriffStyle")) Then udtCount.MidriffStyle = .Item("MidriffStyle")
                    If Not IsDBNull(.Item("KimonoStyle")) Then udtCount.KimonoStyle = .Item("KimonoStyle")
                    If Not IsDBNull(.Item("YokeStyle")) Then udtCount.YokeStyle = .Item("YokeStyle")
                    If Not IsDBNull(.Item("YokeSeam")) Then udtCount.YokeSeam = .Item("YokeSeam")
                    If Not IsDBNull(.Item("WaistFit")) Then udtCount.WaistFit = .Item("WaistFit")
                    If Not IsDBNull(.Item("Pleats")) Then udtCount.Pleats = .Item("Pleats")
                    If Not IsDBNull(.Item("CrotchPanel")) Then udtCount.CrotchPanel = .Item("CrotchPanel")
                    If Not IsDBNull(.Item("PantyStyle")) Then udtCount.PantyStyle = .Item("PantyStyle")
                    If Not IsDBNull(.Item("LeotardStyle")) Then udtCount.LeotardStyle = .Item("LeotardStyle")
                    ' The eight bra and cup counts are read only for a female body type. For any
                    ' other body type those udtCount fields keep their earlier values rather than
                    ' being cleared.
                    If udtGlobal.BodyType = mBody.Female Then  'include the female only count values
                        If Not IsDBNull(.Item("BraAccessibility")) Then udtCount.BraAccessibility = .Item("BraAccessibility")
                        If Not IsDBNull(.Item("BraCupCut")) Then udtCount.BraCupCut = .Item("BraCupCut")
                        If Not IsDBNull(.Item("NumCupSeams")) Then udtCount.NumCupSeams = .Item("NumCupSeams")
                        If Not IsDBNull(.Item("LowerBraBand")) Then udtCount.LowerBraBand = .Item("LowerBraBand")
                        If Not IsDBNull(.Item("BraClosure")) Then udtCount.BraClosure = .Item("BraClosure")
                        If Not IsDBNull(.Item("BraCupShape")) Then udtCount.BraCupShape = .Item("BraCupShape")
                        If Not IsDBNull(.Item("UCupStyle")) Then udtCount.UCupStyle = .Item("UCupStyle")
                        If Not IsDBNull(.Item("BraBackStyle")) Then udtCount.BraBackStyle = .Item("BraBackStyle")
                    End If
                End With
            End With
        Catch ex As Exception
            ' The current method's name is passed via reflection so the report names this routine.
            ' The exception is swallowed here, so execution continues into Finally and then
            ' returns normally.
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' Runs on success, on the no-row exit and after an error, so the table, adapter and
            ' connection are always released.
            StyleDataTable.Dispose()
            ' The adapter can still be Nothing if an exception was thrown before its constructor
            ' completed. The select command is disposed explicitly, and then the adapter itself.
            If StyleAdapter IsNot Nothing Then
                StyleAdapter.SelectCommand.Dispose()
                StyleAdapter.Dispose()
            End If
            ' Disposed last, after the adapter and command that used it.
            CurrentConnection.Dispose()
        End Try

    End Sub

End Module
