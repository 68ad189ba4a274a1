' Stand-in for Microsoft SQL Server Compact (System.Data.SqlServerCe), which runs on Windows only.
' The program's SQL is handed on to SQLite through Mono.Data.Sqlite, on the file that the
' connection string names (a database file that must exist, as with SQL Server Compact). It reads
' the SQL the way SQL Server Compact did: the password part of the connection string is accepted
' and not used, a parameter takes its type from the value it ends up with, bit columns written as
' 'True'/'False' text read back as Booleans, and a number run into a keyword ("800WHERE") ends
' before the keyword.
Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    ''' <summary>
    ''' A connection to the database file named by "Data Source=" in the connection string.
    ''' </summary>
    Public Class SqlCeConnection
        Inherits ComponentModel.Component

        Friend ReadOnly oSqlite As SqliteConnection

        Public Sub New(ByVal sConnectionString As String)
            oSqlite = New SqliteConnection("Data Source=" & GetDataSource(sConnectionString) & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            Try
                oSqlite.Open()
            Catch ex As SqliteException
                Throw New SqlCeException(ex.Message, ex)
            End Try
        End Sub

        Public Sub Close()
            oSqlite.Close()
        End Sub

        Protected Overrides Sub Dispose(ByVal bDisposing As Boolean)
            If bDisposing Then oSqlite.Dispose()
            MyBase.Dispose(bDisposing)
        End Sub

        ''' <summary>
        ''' The file of "Data Source=", with the path written for this system; every other part
        ''' (Password) is left out.
        ''' </summary>
        Private Shared Function GetDataSource(ByVal sConnectionString As String) As String
            For Each sPart As String In sConnectionString.Split(";"c)
                Dim iEquals As Integer = sPart.IndexOf("="c)
                If iEquals > 0 AndAlso String.Equals(sPart.Substring(0, iEquals).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                    Return sPart.Substring(iEquals + 1).Trim().Replace("\"c, Path.DirectorySeparatorChar)
                End If
            Next
            Return ""
        End Function

    End Class

    Public Class SqlCeParameter

        Public Property ParameterName As String
        Public Property Value As Object

    End Class

    Public Class SqlCeParameterCollection
        Inherits Collections.ObjectModel.Collection(Of SqlCeParameter)

        Public Function AddWithValue(ByVal sParameterName As String, ByVal oValue As Object) As SqlCeParameter
            Dim oParameter As New SqlCeParameter With {.ParameterName = sParameterName, .Value = oValue}
            Add(oParameter)
            Return oParameter
        End Function

    End Class

    Public Class SqlCeCommand
        Inherits ComponentModel.Component

        ''' <summary>
        ''' A number (digits, decimals, exponent) followed straight by a letter: the number ends
        ''' there, as SQL Server Compact's parser reads it.
        ''' </summary>
        Private Shared ReadOnly rxNumberKeyword As New Regex("(?<![\w@.])(?>\d+(?:\.\d+)?(?:[eE][+-]?\d+)?)(?=[A-Za-z_])")

        Public Property Connection As SqlCeConnection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New SqlCeParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal sCommandText As String, ByVal oConnection As SqlCeConnection)
            CommandText = sCommandText
            Connection = oConnection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Try
                Using oCommand As SqliteCommand = CreateSqliteCommand()
                    Return oCommand.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                Throw New SqlCeException(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' The first column of the first row, or Nothing when there is no row.
        ''' </summary>
        Public Function ExecuteScalar() As Object
            Try
                Using oCommand As SqliteCommand = CreateSqliteCommand(), oReader As SqliteDataReader = oCommand.ExecuteReader()
                    If oReader.Read() AndAlso oReader.FieldCount > 0 Then Return ReadValue(oReader, 0)
                    Return Nothing
                End Using
            Catch ex As SqliteException
                Throw New SqlCeException(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' The SQLite command: numbers run into keywords are parted (outside quoted text) and each
        ''' parameter is bound with its final value, typed from that value.
        ''' </summary>
        Friend Function CreateSqliteCommand() As SqliteCommand
            Dim sParts() As String = CommandText.Split("'"c)
            For i As Integer = 0 To sParts.Length - 1 Step 2
                sParts(i) = rxNumberKeyword.Replace(sParts(i), "$0 ")
            Next
            Dim oCommand As New SqliteCommand(String.Join("'", sParts), Connection.oSqlite)
            For Each oParameter As SqlCeParameter In Parameters
                oCommand.Parameters.Add(New SqliteParameter(oParameter.ParameterName, If(oParameter.Value, DBNull.Value)))
            Next
            Return oCommand
        End Function

        ''' <summary>
        ''' A column value as its declared type, except that a bit column holding 'True'/'False'
        ''' text (SQLite keeps the text the code writes) reads as that Boolean.
        ''' </summary>
        Friend Shared Function ReadValue(ByVal oReader As SqliteDataReader, ByVal i As Integer) As Object
            If oReader.IsDBNull(i) Then Return DBNull.Value
            If oReader.GetFieldType(i) Is GetType(Boolean) Then
                Dim sText As String
                Try
                    sText = oReader.GetString(i).Trim()
                Catch ex As InvalidCastException
                    ' stored as a number
                    Return oReader.GetValue(i)
                End Try
                Return sText = "1" OrElse String.Equals(sText, "True", StringComparison.OrdinalIgnoreCase)
            End If
            Return oReader.GetValue(i)
        End Function

    End Class

    Public Class SqlCeDataAdapter
        Inherits ComponentModel.Component

        Public Property SelectCommand As SqlCeCommand

        Public Sub New(ByVal sSelectCommandText As String, ByVal oConnection As SqlCeConnection)
            SelectCommand = New SqlCeCommand(sSelectCommandText, oConnection)
        End Sub

        ''' <summary>
        ''' Adds the rows of the query to oTable, with a column of the declared type for each
        ''' column of the result. A closed connection is opened for the query and closed again.
        ''' </summary>
        Public Function Fill(ByVal oTable As DataTable) As Integer
            Dim oConnection As SqlCeConnection = SelectCommand.Connection
            Dim bOpen As Boolean = (oConnection.oSqlite.State <> ConnectionState.Open)
            Dim iRows As Integer
            If bOpen Then oConnection.Open()
            Try
                Using oCommand As SqliteCommand = SelectCommand.CreateSqliteCommand(), oReader As SqliteDataReader = oCommand.ExecuteReader()
                    For i As Integer = 0 To oReader.FieldCount - 1
                        If Not oTable.Columns.Contains(oReader.GetName(i)) Then oTable.Columns.Add(oReader.GetName(i), oReader.GetFieldType(i))
                    Next
                    Do While oReader.Read()
                        Dim oRow As DataRow = oTable.NewRow()
                        For i As Integer = 0 To oReader.FieldCount - 1
                            oRow(oReader.GetName(i)) = SqlCeCommand.ReadValue(oReader, i)
                        Next
                        oTable.Rows.Add(oRow)
                        iRows += 1
                    Loop
                End Using
            Catch ex As SqliteException
                Throw New SqlCeException(ex.Message, ex)
            Finally
                If bOpen Then oConnection.Close()
            End Try
            Return iRows
        End Function

    End Class

    Public Class SqlCeException
        Inherits DbException

        Public Sub New(ByVal sMessage As String, ByVal exInner As Exception)
            MyBase.New(sMessage, exInner)
        End Sub

    End Class

End Namespace
