' Reads and writes rows of the Charts table in the SQL Server Compact database named by
' gsChartsData, moving values between that table, the shared udtMeas record and the chart list on
' frmMeasure. Reads, updates and deletes of a single chart match on udtMeas.ChartName, with a null
' name sent as an empty string. Saving takes two steps: SaveMeasurementChart inserts a row holding
' only the name and units, then UpdateMeasurementChart fills in the other columns and the images.
' Update and delete both end by reloading the list box. Every method reports exceptions through
' GeneralError and carries on with its default result rather than rethrowing.
Imports cyneRia.modConstants
Imports cyneRia.modStructures
Imports cyneRia.modEnumerations
Imports cyneRia.modGlobals
Imports cyneRia.modErrorCodes
Imports System.Globalization


Module modMeasuresDB
	''' <summary>
	''' Lists the names of charts whose BodyType matches udtGlobal.BodyType and whose Units match
	''' udtGlobal.iUnits; body type is filtered in the SQL and units in the loop. The adapter's Fill
	''' opens and closes the connection itself, so no explicit Open is needed.
	''' </summary>
	Friend Sub LoadMeasurementChartListBox()

		Dim objConn As New SqlServerCe.SqlCeConnection(gsChartsData)
		Dim sSQLString As String
		Dim dt As New DataTable
		Dim dr As DataRow
		Dim i As Integer

		Try
			sSQLString = "SELECT * FROM Charts WHERE BodyType = " & udtGlobal.BodyType
			Dim da As New SqlServerCe.SqlCeDataAdapter(sSQLString, objConn)
			da.Fill(dt)

			' Cleared before filling, so each reload replaces the list instead of appending
			' duplicate names.
			frmMeasure.lstCharts.Items.Clear()

			For Each dr In dt.Rows

				' i advances once per pass, so dt.Rows(i) is the same row the For Each has just
				' yielded.
				dr = dt.Rows(i)

				If CInt(dr("Units")) = udtGlobal.iUnits Then
					frmMeasure.lstCharts.Items.Add(CStr(dr("ChartName")))
				End If

				i += 1

			Next

		Catch ex As Exception
			Dim sErrorModule As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sErrorModule, ex)
		Finally
			dt.Dispose()
		End Try

	End Sub

	''' <summary>
	''' Returns True when at least one Charts row has the current chart name, so duplicate names
	''' still give True. No match, or any exception reported through GeneralError, leaves the result
	''' False.
	''' </summary>
	Friend Function CheckForMeasurementRecord() As Boolean

		Dim objConn As New SqlServerCe.SqlCeConnection(gsChartsData)
		Dim sSQLString As String
		Dim dt As New DataTable

		CheckForMeasurementRecord = False

		Try
			sSQLString = "SELECT * FROM Charts WHERE ChartName = @ChartName"

			Dim da As New SqlServerCe.SqlCeDataAdapter(sSQLString, objConn)
			da.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))
			da.Fill(dt)

			If dt.Rows.Count = 0 Then
				CheckForMeasurementRecord = False
				Exit Function
			End If

			CheckForMeasurementRecord = True

		Catch ex As Exception
			Dim sErrorModule As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sErrorModule, ex)
		Finally
			dt.Dispose()
		End Try

	End Function

	''' <summary>
	''' Counts every Charts row by loading all of them into the table. An exception leaves the
	''' result at 0, so 0 can mean either an empty table or a failed read.
	''' </summary>
	Friend Function GetMeasurementRecordCount() As Integer

		Dim objConn As New SqlServerCe.SqlCeConnection(gsChartsData)
		Dim sSQLString As String
		Dim dt As New DataTable

		GetMeasurementRecordCount = 0

		Try
			sSQLString = "SELECT * FROM Charts"

			Dim da As New SqlServerCe.SqlCeDataAdapter(sSQLString, objConn)
			da.Fill(dt)

			GetMeasurementRecordCount = dt.Rows.Count


		Catch ex As Exception
			Dim sErrorModule As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sErrorModule, ex)
		Finally
			dt.Dispose()
		End Try

	End Function

	''' <summary>
	''' Copies the first Charts row with the current name into udtMeas. A missing name exits before
	''' gbChartLoadedFlag is set. A DBNull column leaves that udtMeas field with whatever it held
	''' before, so values from a previously loaded chart can remain.
	''' </summary>
	Friend Sub LoadMeasurementChart()

		Dim objConn As New SqlServerCe.SqlCeConnection(gsChartsData)
		Dim sSQLString As String
		Dim dt As New DataTable

		Try
			sSQLString = "SELECT * FROM Charts WHERE ChartName = @ChartName"

			Dim da As New SqlServerCe.SqlCeDataAdapter(sSQLString, objConn)
			da.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))
			da.Fill(dt)
			If dt.Rows.Count = 0 Then Exit Sub
			' Only the first row is read when the name appears more than once.
			Dim row As DataRow = dt.Rows(0)

			'Get Measurement Chart Record Variables
			If System.DBNull.Value.Equals(row("Chest")) = False Then udtMeas.ChestCir = CDbl(row("Chest"))
			If System.DBNull.Value.Equals(row("Cb")) = False Then udtMeas.Cb = CDbl(row("Cb"))
			If System.DBNull.Value.Equals(row("BWidth")) = False Then udtMeas.BWidth = CDbl(row("BWidth"))
			If System.DBNull.Value.Equals(row("Neck")) = False Then udtMeas.NeckCir = CDbl(row("Neck"))
			If System.DBNull.Value.Equals(row("Waist")) = False Then udtMeas.WaistCir = CDbl(row("Waist"))
			If System.DBNull.Value.Equals(row("Hip")) = False Then udtMeas.HipCir = CDbl(row("Hip"))
			If System.DBNull.Value.Equals(row("Height")) = False Then udtMeas.Height = CDbl(row("Height"))
			If System.DBNull.Value.Equals(row("BraSize")) = False Then udtMeas.BraCupSize = row("BraSize").ToString
			If System.DBNull.Value.Equals(row("Bicep")) = False Then udtMeas.Bicep = CDbl(row("Bicep"))
			If System.DBNull.Value.Equals(row("CrotchLength")) = False Then udtMeas.CrotchLength = CDbl(row("CrotchLength"))
			If System.DBNull.Value.Equals(row("Notes")) = False Then udtMeas.Notes = row("Notes").ToString
			If System.DBNull.Value.Equals(row("Units")) = False Then udtMeas.Units = CInt(row("Units"))
			If System.DBNull.Value.Equals(row("BodyType")) = False Then udtMeas.BodyType = CInt(row("BodyType"))
			If System.DBNull.Value.Equals(row("Seated")) = False Then udtMeas.SeatedFigure = CBool(row("Seated"))

			' Set only after every field has been copied without an exception.
			gbChartLoadedFlag = True

			'Load stored images
			If gsFormFlag = "frmMeasure" Then

				' Images are restored only when gsFormFlag names frmMeasure. Each call gets the
				' column name and the slot, 1 to 3, that it fills.
				If System.DBNull.Value.Equals(row("Image1Data")) = False Then LoadMeasImageFromDB("Image1Data", 1)
				If System.DBNull.Value.Equals(row("Image2Data")) = False Then LoadMeasImageFromDB("Image2Data", 2)
				If System.DBNull.Value.Equals(row("Image3Data")) = False Then LoadMeasImageFromDB("Image3Data", 3)

			End If

		Catch ex As Exception
			Dim sErrorModule As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sErrorModule, ex)
		Finally
			dt.Dispose()
		End Try

	End Sub

	''' <summary>
	''' Creates a chart row in two steps: the INSERT stores only ChartName and udtMeas.Units, then
	''' UpdateMeasurementChart finds that new row by name and writes every other column.
	''' UpdateMeasurementChart runs even when the insert fails, and then it updates any existing row
	''' with that name, or none.
	''' </summary>
	Friend Sub SaveMeasurementChart()

		Dim objConn As New SqlServerCe.SqlCeConnection(gsChartsData)
		Dim objCmd As New SqlServerCe.SqlCeCommand
		Dim sSQLString As String


		Try
			'Set connection
			objCmd.Connection = objConn

			'Open connection.
			objConn.Open()

			sSQLString = "INSERT INTO Charts(ChartName, Units) VALUES (@ChartName,  " & udtMeas.Units & ")"

			'Insert  
			objCmd.CommandText = sSQLString
			objCmd.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))
			objCmd.ExecuteNonQuery()

		Catch ex As Exception
			Dim sErrorModule As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sErrorModule, ex)
		Finally
			' Closing in Finally releases this connection before UpdateMeasurementChart opens its
			' own.
			objConn.Close()
		End Try

		UpdateMeasurementChart()

	End Sub

	''' <summary>
	''' Writes udtMeas into the row whose ChartName matches, stores image data for each photo path
	''' that is set, and then reloads the chart list. BodyType and Units come from udtGlobal rather
	''' than udtMeas, so they overwrite the Units value written by the insert.
	''' </summary>
	Friend Sub UpdateMeasurementChart()

		Dim objConn As New SqlServerCe.SqlCeConnection(gsChartsData)
		Dim objCmd As New SqlServerCe.SqlCeCommand
		Dim sSQLString As String

		Try
			'Set connection
			objCmd.Connection = objConn

			'Open connection.
			objConn.Open()

			' Doubles are formatted with the invariant culture so the decimal mark is always a
			' period. Under a culture that uses commas, 36.5 would otherwise become 36,5 and split
			' into two values in the SET list. Seated is written as the quoted text of the
			' Boolean, True or False.
			sSQLString = "UPDATE Charts SET Chest = " & udtMeas.ChestCir.ToString(CultureInfo.InvariantCulture) & ", Cb = " & udtMeas.Cb.ToString(CultureInfo.InvariantCulture) & _
				", BWidth = " & udtMeas.BWidth.ToString(CultureInfo.InvariantCulture) & ", Neck = " & udtMeas.NeckCir.ToString(CultureInfo.InvariantCulture) & ", Waist = " & udtMeas.WaistCir.ToString(CultureInfo.InvariantCulture) & _
				", Hip = " & udtMeas.HipCir.ToString(CultureInfo.InvariantCulture) & ", CrotchLength = " & udtMeas.CrotchLength.ToString(CultureInfo.InvariantCulture) & ", Bicep = " & udtMeas.Bicep.ToString(CultureInfo.InvariantCulture) & _
				", Height = " & udtMeas.Height.ToString(CultureInfo.InvariantCulture) & ", BraSize = @BraSize, Notes = @Notes, BodyType = " & udtGlobal.BodyType & _
				", Units = " & udtGlobal.iUnits & ", Seated = '" & udtMeas.SeatedFigure & "', Photo1 = @Photo1, Photo2 = @Photo2, Photo3 = @Photo3 WHERE ChartName = @ChartName"

			'Update Record  
			objCmd.CommandText = sSQLString
			' Text fields go in as parameters, with null strings sent as empty strings.
			objCmd.Parameters.AddWithValue("@BraSize", If(udtMeas.BraCupSize, ""))
			objCmd.Parameters.AddWithValue("@Notes", If(udtMeas.Notes, ""))
			objCmd.Parameters.AddWithValue("@Photo1", If(udtMeas.Photo1, ""))
			objCmd.Parameters.AddWithValue("@Photo2", If(udtMeas.Photo2, ""))
			objCmd.Parameters.AddWithValue("@Photo3", If(udtMeas.Photo3, ""))
			objCmd.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))
			objCmd.ExecuteNonQuery()

			'Save Images if they exist
			If udtMeas.Photo1 <> "" Then
				SaveMeasImageToDB("Image1Data", udtMeas.Photo1)
			End If

			If udtMeas.Photo2 <> "" Then
				SaveMeasImageToDB("Image2Data", udtMeas.Photo2)
			End If

			If udtMeas.Photo3 <> "" Then
				SaveMeasImageToDB("Image3Data", udtMeas.Photo3)
			End If

		Catch ex As Exception
			Dim sErrorModule As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sErrorModule, ex)
		Finally
			objConn.Close()
		End Try


		'Refresh list
		LoadMeasurementChartListBox()

	End Sub

	''' <summary>
	''' Deletes every Charts row with the current name, then calls DeleteDefaultsRecord and reloads
	''' the list. Both follow-up calls run even if the delete raised an error.
	''' </summary>
	Friend Sub DeleteMeasurementRecord()

		Dim objConn As New SqlServerCe.SqlCeConnection(gsChartsData)
		Dim objCmd As New SqlServerCe.SqlCeCommand
		Dim sSQLString As String

		Try
			'Set connection
			objCmd.Connection = objConn

			'Open connection.
			objConn.Open()

			sSQLString = "DELETE FROM Charts WHERE ChartName = @ChartName"

			'Delete Record  
			objCmd.CommandText = sSQLString
			objCmd.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, ""))
			objCmd.ExecuteNonQuery()

		Catch ex As Exception
			Dim sErrorModule As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sErrorModule, ex)
		Finally
			objConn.Close()
		End Try

		DeleteDefaultsRecord()
		LoadMeasurementChartListBox()

	End Sub

End Module
