' Reads, creates, rewrites and deletes the Defaults row for each chart in a SQL Server Compact
' database, keyed by udtMeas.ChartName together with GarmentType 0. LoadDefaultsRecord and
' LoadShellDefaultsRecord copy the first matching row into the shared udtDefault and udtShell
' structures one column at a time. Any field whose column holds NULL keeps its current value, and
' both routines then derive front and back neck points from NeckPoint. SaveDefaultsRecord inserts
' a bare row and then hands over to UpdateDefaultsRecord, which writes the udtDefault values back,
' so udtDefault must be filled before a save. Every routine opens its own connection from
' gsChartsData and reports failures through GeneralError instead of throwing, so callers are not
' told that a step failed.
Imports System.Data.SqlServerCe

Module modDefaultsDBRecords

    ''' <summary>
    ''' Returns True when at least one Defaults row exists for the current chart with GarmentType 0,
    ''' and False when none does. If the query throws, the error goes to GeneralError and the
    ''' function ends without reaching a Return, so it yields the Boolean default False, the same
    ''' answer as a missing row.
    ''' </summary>
    Friend Function CheckforDefaultsRecord() As Boolean

        ' The connection is never opened explicitly here because SqlCeDataAdapter.Fill opens a
        ' closed connection for the query and closes it again afterwards.
        Dim conQuery As New SqlCeConnection(gsChartsData)

        Dim dtDefaults As New DataTable

        Dim sSQL As String
        Dim ListCommand As SqlCeCommand
        Dim DaRecords As SqlCeDataAdapter

        Try
            sSQL = "SELECT * FROM Defaults WHERE ChartName = @ChartName AND GarmentType = 0"
            DaRecords = New SqlCeDataAdapter(sSQL, conQuery)
            ' If turns a Nothing chart name into String.Empty, so the parameter always carries a
            ' string. Every statement in this module does the same, which keeps all five routines
            ' aimed at the same rows.
            DaRecords.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
            DaRecords.Fill(dtDefaults)

            ' Only presence matters here: two matching rows still give True, and this routine does
            ' not report how many there are.
            If dtDefaults.Rows.Count = 0 Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' A Finally block runs on every path, including the Return statements inside the Try
            ' block.
            dtDefaults.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Copies the first matching Defaults row into udtDefault, then calls SetNewGlobals and derives
    ''' FNeckPoint and BNeckPoint from NeckPoint. The result merges stored values with whatever
    ''' udtDefault already held rather than resetting it. When no row exists, no field is loaded,
    ''' but SetNewGlobals and the neck derivation still run on the existing values.
    ''' </summary>
    Friend Sub LoadDefaultsRecord()

        Dim conQuery As New SqlCeConnection(gsChartsData)

        Dim dtDefaults As New DataTable
        Dim dr As DataRow

        Dim sSQL As String
        Dim DaRecords As SqlCeDataAdapter
        Try
            sSQL = "SELECT * FROM Defaults WHERE ChartName = @ChartName AND GarmentType = 0"
            DaRecords = New SqlCeDataAdapter(sSQL, conQuery)
            DaRecords.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
            DaRecords.Fill(dtDefaults)

            ' When several rows match, only Rows(0) is used, and the query has no ORDER BY, so it
            ' does not fix which row comes first.
            If dtDefaults.Rows.Count <> 0 Then

                dr = dtDefaults.Rows(0)

                ' Each column is tested against DBNull before conversion because CDbl on DBNull
                ' throws InvalidCastException. A throw at any point, including one for a column
                ' missing from the table, jumps to the Catch block. That skips every later column,
                ' SetNewGlobals and the neck derivation, leaving udtDefault half loaded.
                If Not System.DBNull.Value.Equals(dr.Item("SideArmPoint")) Then
                    udtDefault.SideArmPoint = CDbl(dr.Item("SideArmPoint"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("SideWaistPoint")) Then
                    udtDefault.SideWaistPoint = CDbl(dr.Item("SideWaistPoint"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("SideHipPoint")) Then
                    udtDefault.SideHipPoint = CDbl(dr.Item("SideHipPoint"))
                End If

                ' The column and field names differ here, with ArmHoleDepth feeding ArmDrop.
                ' DataRow lookup by name falls back to a case-insensitive match when the match is
                ' unique, so the ArmholeDepth spelling on the next line reaches the same column.
                If Not System.DBNull.Value.Equals(dr.Item("ArmHoleDepth")) Then
                    udtDefault.ArmDrop = CDbl(dr.Item("ArmholeDepth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("NeckPoint")) Then
                    udtDefault.NeckPoint = CDbl(dr.Item("NeckPoint"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("NeckWidth")) Then
                    udtDefault.NeckWidth = CDbl(dr.Item("NeckWidth"))
                End If

                ' The F/B and L/U letters swap places between column and field: FLDart fills
                ' LFDartLength, and BLDart, FUDart and BUDart follow the same pattern below.
                If Not System.DBNull.Value.Equals(dr.Item("FLDart")) Then
                    udtDefault.LFDartLength = CDbl(dr.Item("FLDart"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BLDart")) Then
                    udtDefault.LBDartLength = CDbl(dr.Item("BLDart"))
                End If


                If Not System.DBNull.Value.Equals(dr.Item("FUDart")) Then
                    udtDefault.UFDartLength = CDbl(dr.Item("FUDart"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BUDart")) Then
                    udtDefault.UBDartLength = CDbl(dr.Item("BUDart"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BShoulderDart")) Then
                    udtDefault.BShoulderDartLength = CDbl(dr.Item("BShoulderDart"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("DartOverride")) Then
                    udtDefault.DartOverride = CDbl(dr.Item("DartOverride"))
                End If

                ' DartPtVert and DartPtHorz are stored in the BustDepth and BustApex fields.
                ' UpdateDefaultsRecord writes them back under the same column names, so this
                ' pairing must stay the same in both places.
                If Not System.DBNull.Value.Equals(dr.Item("DartPtVert")) Then
                    udtDefault.BustDepth = CDbl(dr.Item("DartPtVert"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("DartPtHorz")) Then
                    udtDefault.BustApex = CDbl(dr.Item("DartPtHorz"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FDartPosition")) Then
                    udtDefault.FDartPosition = CDbl(dr.Item("FDartPosition"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BDartPosition")) Then
                    udtDefault.BDartPosition = CDbl(dr.Item("BDartPosition"))
                End If

                ' The column BTorsoDartPosition fills udtDefault.BTorsoDartPos, while the shell
                ' loader writes it to a field with the full name.
                If Not System.DBNull.Value.Equals(dr.Item("BTorsoDartPosition")) Then
                    udtDefault.BTorsoDartPos = CDbl(dr.Item("BTorsoDartPosition"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FChestLevel")) Then
                    udtDefault.FChestLevel = CDbl(dr.Item("FChestLevel"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FChestWidth")) Then
                    udtDefault.FChestWidth = CDbl(dr.Item("FChestWidth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BChestLevel")) Then
                    udtDefault.BChestLevel = CDbl(dr.Item("BChestLevel"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BChestWidth")) Then
                    udtDefault.BChestWidth = CDbl(dr.Item("BChestWidth"))
                End If

                ' CInt rounds a fractional SleeveWristLen to the nearest whole number, with ties
                ' going to the even number, so 14.5 loads as 14 and 15.5 loads as 16.
                If Not System.DBNull.Value.Equals(dr.Item("SleeveWristLen")) Then
                    udtDefault.SleeveWristLen = CInt(dr.Item("SleeveWristLen"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("KneeDepth")) Then
                    udtDefault.KneeDepth = CDbl(dr.Item("KneeDepth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("PantKneeDepth")) Then
                    udtDefault.PantKneeDepth = CDbl(dr.Item("PantKneeDepth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("HipDepth")) Then
                    udtDefault.HipDepth = CDbl(dr.Item("HipDepth"))
                End If

                ' SSMove and SsMove name the same column, because the case-insensitive lookup
                ' resolves both spellings to it.
                If Not System.DBNull.Value.Equals(dr.Item("SSMove")) Then
                    udtDefault.SSMove = CDbl(dr.Item("SsMove"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("CfDrop")) Then
                    udtDefault.CfDrop = CDbl(dr.Item("CfDrop"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("CbDrop")) Then
                    udtDefault.CbDrop = CDbl(dr.Item("CbDrop"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("SsDrop")) Then
                    udtDefault.SsDrop = CDbl(dr.Item("SsDrop"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FCrotchExt")) Then
                    udtDefault.FCrotchExt = CDbl(dr.Item("FCrotchExt"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BCrotchExt")) Then
                    udtDefault.BCrotchExt = CDbl(dr.Item("BCrotchExt"))
                End If

                ' CBool maps a stored 0 to False and any other number to True. It also accepts the
                ' text True or False, which is the form UpdateDefaultsRecord writes.
                If Not System.DBNull.Value.Equals(dr.Item("WildCut")) Then
                    udtDefault.WildCut = CBool(dr.Item("WildCut"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("LowWaist")) Then
                    udtDefault.LowWaist = CDbl(dr.Item("LowWaist"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FCrotchHeight")) Then
                    udtDefault.FCrotchHeight = CDbl(dr.Item("FCrotchHeight"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BCrotchHeight")) Then
                    udtDefault.BCrotchHeight = CDbl(dr.Item("BCrotchHeight"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FCrotchWidth")) Then
                    udtDefault.FCrotchWidth = CDbl(dr.Item("FCrotchWidth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BCrotchWidth")) Then
                    udtDefault.BCrotchWidth = CDbl(dr.Item("BCrotchWidth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("CfLength")) Then
                    udtDefault.CfLength = CDbl(dr.Item("CfLength"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("ShoulderLength")) Then
                    udtDefault.ShoulderLength = CDbl(dr.Item("ShoulderLength"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("ShoulderHeight")) Then
                    udtDefault.ShoulderHeight = CDbl(dr.Item("ShoulderHeight"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("ShoulderPoint")) Then
                    udtDefault.ShoulderPoint = CDbl(dr.Item("ShoulderPoint"))
                End If

                ' BraCupShape is read as a whole number through CInt, with the same rounding rule
                ' as SleeveWristLen.
                If Not System.DBNull.Value.Equals(dr.Item("BraCupShape")) Then
                    udtDefault.BraCupShape = CInt(dr.Item("BraCupShape"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BraBustCir")) Then
                    udtDefault.BraBustCir = CDbl(dr.Item("BraBustCir"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BraBustPt")) Then
                    udtDefault.BraBustPt = CDbl(dr.Item("BraBustPt"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BraBustDepth")) Then
                    udtDefault.BraBustDepth = CDbl(dr.Item("BraBustDepth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BustCurve")) Then
                    udtDefault.BustCurve = CDbl(dr.Item("BustCurve"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BustMound")) Then
                    udtDefault.BustMound = CDbl(dr.Item("BustMound"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BustRadius")) Then
                    udtDefault.BustRadius = CDbl(dr.Item("BustRadius"))
                End If

            End If

            ' This call runs whether or not a row was found, so it sees either the freshly loaded
            ' values or the ones udtDefault already held.
            Call SetNewGlobals()

            ' FNeckPoint always ends up as the negation of NeckPoint and BNeckPoint as NeckPoint
            ' itself. For example, 0.5 gives -0.5 and 0.5, -0.25 gives 0.25 and -0.25, and zero
            ' gives zero for both. A NaN NeckPoint matches none of the three tests, so both
            ' derived fields keep their previous values.
            If udtDefault.NeckPoint = 0 Then
                udtDefault.FNeckPoint = 0
                udtDefault.BNeckPoint = 0
            ElseIf udtDefault.NeckPoint > 0 Then
                udtDefault.FNeckPoint = -udtDefault.NeckPoint
                udtDefault.BNeckPoint = udtDefault.NeckPoint
            ElseIf udtDefault.NeckPoint < 0 Then
                udtDefault.FNeckPoint = Math.Abs(udtDefault.NeckPoint)
                udtDefault.BNeckPoint = udtDefault.NeckPoint
            End If

        Catch ex As Exception
            ' GetCurrentMethod is evaluated inside this routine, so the name passed to
            ' GeneralError is LoadDefaultsRecord.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dtDefaults.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Fills udtShell from the same Defaults row that LoadDefaultsRecord reads. It also reads neck
    ''' depth, neck height and width, and crotch break columns that the default loader skips. It
    ''' renames ArmHoleDepth to ArmDropSetting and SleeveWristLen to SleeveLength. Unlike
    ''' LoadDefaultsRecord, it never calls SetNewGlobals, and it derives the neck points only when a
    ''' row exists. Otherwise LoadShellDefaultSettings fills udtShell instead.
    ''' </summary>
    Friend Sub LoadShellDefaultsRecord()

        Dim conQuery As New SqlCeConnection(gsChartsData)

        Dim dtDefaults As New DataTable
        Dim dr As DataRow

        Dim sSQL As String
        Dim DaRecords As SqlCeDataAdapter
        Try
            sSQL = "SELECT * FROM Defaults WHERE ChartName = @ChartName AND GarmentType = 0"
            DaRecords = New SqlCeDataAdapter(sSQL, conQuery)
            DaRecords.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
            DaRecords.Fill(dtDefaults)

            If dtDefaults.Rows.Count <> 0 Then

                ' As in LoadDefaultsRecord, only the first matching row is copied, and a NULL
                ' column leaves its udtShell field unchanged.
                dr = dtDefaults.Rows(0)

                '*** move these values from the dataset to variables
                If Not System.DBNull.Value.Equals(dr.Item("SideArmPoint")) Then
                    udtShell.SideArmPoint = CDbl(dr.Item("SideArmPoint"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("SideWaistPoint")) Then
                    udtShell.SideWaistPoint = CDbl(dr.Item("SideWaistPoint"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("SideHipPoint")) Then
                    udtShell.SideHipPoint = CDbl(dr.Item("SideHipPoint"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("ArmHoleDepth")) Then
                    udtShell.ArmDropSetting = CDbl(dr.Item("ArmholeDepth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("SleeveWristLen")) Then
                    ' CInt rounds to a whole number, so a stored SleeveWristLen of 14.5 becomes a
                    ' SleeveLength of 14.
                    udtShell.SleeveLength = CInt(dr.Item("SleeveWristLen"))
                End If

                ' FNeckDepth and BNeckDepth are read only here, as are FNeckHeight, FNeckWidth,
                ' BNeckHeight, BNeckWidth, FCrotchBreak and BCrotchBreak below.
                ' UpdateDefaultsRecord does not write any of these columns, so saving udtDefault
                ' leaves them unchanged.
                If Not System.DBNull.Value.Equals(dr.Item("FNeckDepth")) Then
                    udtShell.FNeckDepth = CDbl(dr.Item("FNeckDepth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BNeckDepth")) Then
                    udtShell.BNeckDepth = CDbl(dr.Item("BNeckDepth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("NeckPoint")) Then
                    udtShell.NeckPoint = CDbl(dr.Item("NeckPoint"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("NeckWidth")) Then
                    udtShell.NeckWidth = CDbl(dr.Item("NeckWidth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FLDart")) Then
                    udtShell.LFDartLength = CDbl(dr.Item("FLDart"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BLDart")) Then
                    udtShell.LBDartLength = CDbl(dr.Item("BLDart"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FUDart")) Then
                    udtShell.UFDartLength = CDbl(dr.Item("FUDart"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BUDart")) Then
                    udtShell.UBDartLength = CDbl(dr.Item("BUDart"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BShoulderDart")) Then
                    udtShell.BShoulderDartLength = CDbl(dr.Item("BShoulderDart"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("DartOverride")) Then
                    udtShell.DartOverride = CDbl(dr.Item("DartOverride"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("DartPtVert")) Then
                    udtShell.BustDepth = CDbl(dr.Item("DartPtVert"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("DartPtHorz")) Then
                    udtShell.BustApex = CDbl(dr.Item("DartPtHorz"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FDartPosition")) Then
                    udtShell.FDartPosition = CDbl(dr.Item("FDartPosition"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BDartPosition")) Then
                    udtShell.BDartPosition = CDbl(dr.Item("BDartPosition"))
                End If

                ' Here the field keeps the full BTorsoDartPosition name, unlike
                ' udtDefault.BTorsoDartPos.
                If Not System.DBNull.Value.Equals(dr.Item("BTorsoDartPosition")) Then
                    udtShell.BTorsoDartPosition = CDbl(dr.Item("BTorsoDartPosition"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("HipDepth")) Then
                    udtShell.HipDepth = CDbl(dr.Item("HipDepth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FChestLevel")) Then
                    udtShell.FChestLevel = CDbl(dr.Item("FChestLevel"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FChestWidth")) Then
                    udtShell.FChestWidth = CDbl(dr.Item("FChestWidth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BChestLevel")) Then
                    udtShell.BChestLevel = CDbl(dr.Item("BChestLevel"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BChestWidth")) Then
                    udtShell.BChestWidth = CDbl(dr.Item("BChestWidth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FNeckHeight")) Then
                    udtShell.FNeckHeight = CDbl(dr.Item("FNeckHeight"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FNeckWidth")) Then
                    udtShell.FNeckWidth = CDbl(dr.Item("FNeckWidth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BNeckHeight")) Then
                    udtShell.BNeckHeight = CDbl(dr.Item("BNeckHeight"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BNeckWidth")) Then
                    udtShell.BNeckWidth = CDbl(dr.Item("BNeckWidth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("SSMove")) Then
                    udtShell.SsMove = CDbl(dr.Item("SsMove"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("CfDrop")) Then
                    udtShell.CfDrop = CDbl(dr.Item("CfDrop"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("CbDrop")) Then
                    udtShell.CbDrop = CDbl(dr.Item("CbDrop"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("SsDrop")) Then
                    udtShell.SsDrop = CDbl(dr.Item("SsDrop"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FCrotchExt")) Then
                    udtShell.FCrotchExt = CDbl(dr.Item("FCrotchExt"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BCrotchExt")) Then
                    udtShell.BCrotchExt = CDbl(dr.Item("BCrotchExt"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FCrotchBreak")) Then
                    udtShell.FCrotchBreak = CDbl(dr.Item("FCrotchBreak"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BCrotchBreak")) Then
                    udtShell.BCrotchBreak = CDbl(dr.Item("BCrotchBreak"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("WildCut")) Then
                    udtShell.WildCut = CBool(dr.Item("WildCut"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("LowWaist")) Then
                    udtShell.LowWaist = CDbl(dr.Item("LowWaist"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("KneeDepth")) Then
                    udtShell.KneeDepth = CDbl(dr.Item("KneeDepth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("PantKneeDepth")) Then
                    udtShell.PantKneeDepth = CDbl(dr.Item("PantKneeDepth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FCrotchHeight")) Then
                    udtShell.FCrotchHeight = CDbl(dr.Item("FCrotchHeight"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BCrotchHeight")) Then
                    udtShell.BCrotchHeight = CDbl(dr.Item("BCrotchHeight"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("FCrotchWidth")) Then
                    udtShell.FCrotchWidth = CDbl(dr.Item("FCrotchWidth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BCrotchWidth")) Then
                    udtShell.BCrotchWidth = CDbl(dr.Item("BCrotchWidth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("CfLength")) Then
                    udtShell.CfLength = CDbl(dr.Item("CfLength"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("ShoulderPoint")) Then
                    udtShell.ShoulderPoint = CDbl(dr.Item("ShoulderPoint"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("ShoulderLength")) Then
                    udtShell.ShoulderLength = CDbl(dr.Item("ShoulderLength"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("ShoulderHeight")) Then
                    udtShell.ShoulderHeight = CDbl(dr.Item("ShoulderHeight"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BraCupShape")) Then
                    udtShell.BraCupShape = CInt(dr.Item("BraCupShape"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BraBustCir")) Then
                    udtShell.BraBustCir = CDbl(dr.Item("BraBustCir"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BraBustPt")) Then
                    udtShell.BraBustPt = CDbl(dr.Item("BraBustPt"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BraBustDepth")) Then
                    udtShell.BraBustDepth = CDbl(dr.Item("BraBustDepth"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BustCurve")) Then
                    udtShell.BustCurve = CDbl(dr.Item("BustCurve"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BustMound")) Then
                    udtShell.BustMound = CDbl(dr.Item("BustMound"))
                End If

                If Not System.DBNull.Value.Equals(dr.Item("BustRadius")) Then
                    udtShell.BustRadius = CDbl(dr.Item("BustRadius"))
                End If

                ' This uses the same sign rule as LoadDefaultsRecord: 0.75 gives an FNeckPoint of
                ' -0.75 and a BNeckPoint of 0.75. Because it sits inside the row check, it runs
                ' only after a stored row was copied.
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

            Else
                ' With no stored row, the copy and neck derivation above are skipped entirely, and
                ' LoadShellDefaultSettings alone decides what udtShell holds.
                Call LoadShellDefaultSettings()
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' This runs after both branches and after a caught error. A throw partway through the
            ' copy leaves udtShell partly updated.
            dtDefaults.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Creates the Defaults row for the current chart with only ChartName and GarmentType 0 set,
    ''' then fills its measurement columns through UpdateDefaultsRecord. Nothing here checks for an
    ''' existing row; CheckforDefaultsRecord is the routine that reports one.
    ''' </summary>
    Friend Sub SaveDefaultsRecord()

        Dim conQuery As New SqlCeConnection(gsChartsData)
        Dim SqlCommand As New SqlCeCommand

        Try
            SqlCommand.Connection = conQuery
            ' ExecuteNonQuery needs an open connection, unlike the adapter-based reads above, and
            ' the Finally block closes it again on every path.
            conQuery.Open()

            ' The insert names only ChartName and GarmentType, so every other column starts from
            ' the table's own default or NULL until the update that follows.
            Dim sDefaultSQL As String = "INSERT INTO " & "Defaults" & "(ChartName, GarmentType) " & _
            "VALUES " & "(@ChartName" & ",0)"

            SqlCommand.CommandText = sDefaultSQL
            SqlCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))

            SqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            conQuery.Close()
        End Try
        ' This call sits after the Finally block, so it runs even when the insert failed. If no
        ' row then matches, the UPDATE changes nothing and raises no error. It opens its own
        ' connection because this one is already closed.
        Call UpdateDefaultsRecord()
    End Sub

    ''' <summary>
    ''' Overwrites the measurement columns of every Defaults row for the current chart and
    ''' GarmentType 0 with udtDefault values. It reverses the LoadDefaultsRecord mapping, so ArmDrop
    ''' goes back to ArmHoleDepth and BustDepth goes back to DartPtVert. FNeckPoint and BNeckPoint
    ''' are not stored because they are recomputed from NeckPoint on each load.
    ''' </summary>
    Friend Sub UpdateDefaultsRecord()

        Dim conQuery As New SqlCeConnection(gsChartsData)
        Dim SqlCommand As New SqlCeCommand

        Try
            SqlCommand.Connection = conQuery
            conQuery.Open()

            ' Values are written into the SQL text rather than passed as parameters. Each number
            ' is formatted with the invariant culture so the decimal separator is always a point:
            ' 1.5 stays 1.5 instead of becoming 1,5 under a comma locale, which the SET list would
            ' split at the comma. WildCut is concatenated as a Boolean, so it lands in quotes as
            ' the text True or False.
            Dim sDefaultSQL As String = "UPDATE Defaults SET " & "SideArmPoint = " & udtDefault.SideArmPoint.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", SideWaistPoint = " & udtDefault.SideWaistPoint.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", SideHipPoint = " & udtDefault.SideHipPoint.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", ArmHoleDepth = " & udtDefault.ArmDrop.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", NeckPoint = " & udtDefault.NeckPoint.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", NeckWidth = " & udtDefault.NeckWidth.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", FLDart = " & udtDefault.LFDartLength.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BLDart = " & udtDefault.LBDartLength.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", FUDart = " & udtDefault.UFDartLength.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BUDart = " & udtDefault.UBDartLength.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BShoulderDart = " & udtDefault.BShoulderDartLength.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", DartOverride = " & udtDefault.DartOverride.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", DartPtVert = " & udtDefault.BustDepth.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", DartPtHorz = " & udtDefault.BustApex.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", FDartPosition = " & udtDefault.FDartPosition.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BDartPosition = " & udtDefault.BDartPosition.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BTorsoDartPosition = " & udtDefault.BTorsoDartPos.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", SSMove = " & udtDefault.SSMove.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", CfDrop = " & udtDefault.CfDrop.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", CbDrop = " & udtDefault.CbDrop.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", SsDrop = " & udtDefault.SsDrop.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", FCrotchExt = " & udtDefault.FCrotchExt.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BCrotchExt = " & udtDefault.BCrotchExt.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                " ,WildCut = '" & udtDefault.WildCut & _
                "', LowWaist = " & udtDefault.LowWaist.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", HipDepth = " & udtDefault.HipDepth.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", FChestLevel = " & udtDefault.FChestLevel.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", FChestWidth = " & udtDefault.FChestWidth.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BChestLevel = " & udtDefault.BChestLevel.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BChestWidth = " & udtDefault.BChestWidth.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", FCrotchHeight = " & udtDefault.FCrotchHeight.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BCrotchHeight = " & udtDefault.BCrotchHeight.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", FCrotchWidth = " & udtDefault.FCrotchWidth.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BCrotchWidth = " & udtDefault.BCrotchWidth.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", CfLength = " & udtDefault.CfLength.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", KneeDepth = " & udtDefault.KneeDepth.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", PantKneeDepth = " & udtDefault.PantKneeDepth.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", SleeveWristLen = " & udtDefault.SleeveWristLen.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", ShoulderHeight = " & udtDefault.ShoulderHeight.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", ShoulderLength = " & udtDefault.ShoulderLength.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", ShoulderPoint = " & udtDefault.ShoulderPoint.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BraCupShape = " & udtDefault.BraCupShape.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BraBustCir = " & udtDefault.BraBustCir.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BraBustPt = " & udtDefault.BraBustPt.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BraBustDepth = " & udtDefault.BraBustDepth.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BustCurve = " & udtDefault.BustCurve.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BustMound = " & udtDefault.BustMound.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                ", BustRadius = " & udtDefault.BustRadius.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                " WHERE " & "ChartName = " & "@ChartName" & " AND GarmentType = 0"

            SqlCommand.CommandText = sDefaultSQL
            ' Only the chart name is a parameter, and the WHERE clause matches on it and on
            ' GarmentType 0, the same key the loaders use.
            SqlCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))

            ' An UPDATE that matches no row succeeds with zero rows affected, so without an
            ' existing row the values are silently not stored. SaveDefaultsRecord creates the row
            ' first for that case.
            SqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' The connection is closed even when building the statement or ExecuteNonQuery throws.
            conQuery.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Removes every Defaults row for the current chart with GarmentType 0, duplicates included.
    ''' With no matching row, the DELETE succeeds and changes nothing. It does not touch udtDefault
    ''' or udtShell, so values loaded earlier stay in memory.
    ''' </summary>
    Friend Sub DeleteDefaultsRecord()

        Dim conQuery As New SqlCeConnection(gsChartsData)
        Dim SqlCommand As New SqlCeCommand

        Try
            SqlCommand.Connection = conQuery
            conQuery.Open()

            Dim sDefaultSQL As String = "DELETE FROM Defaults " & _
            "WHERE " & "ChartName = " & "@ChartName" & " AND GarmentType = 0"

            SqlCommand.CommandText = sDefaultSQL
            ' The same empty-string substitution as the loaders means this targets exactly the
            ' rows they would read for the current chart.
            SqlCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))

            SqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            conQuery.Close()
        End Try
    End Sub
End Module
