' Stand-in for SQL Server Compact (System.Data.SqlServerCe), which is Windows-only and not served.
' It keeps the database in the SQLite file that "Data Source" names, through Mono.Data.Sqlite;
' Password and Encrypt are ignored. Only the members that REMS calls are here.

Namespace System.Data.SqlServerCe

    Public Enum ResultSetOptions
        Scrollable = 2
    End Enum

    Public Class SqlCeConnection
        Friend ReadOnly Connection As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Dim file As String = Regex.Match(connectionString, "Data Source\s*=\s*([^;]+)", RegexOptions.IgnoreCase).Groups(1).Value.Trim()
            ' Like SQL Server Compact, a missing database file is an error rather than a new file.
            Connection = New SqliteConnection("Data Source=" & file & ";FailIfMissing=True")
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Connection.State
            End Get
        End Property

        Public Sub Open()
            Connection.Open()
        End Sub

        Public Sub Close()
            Connection.Close()
        End Sub
    End Class

    Public Class SqlCeCommand
        Implements IDisposable
        Friend ReadOnly Command As SqliteCommand
        Public ReadOnly Parameters As SqlCeParameterCollection

        Public Sub New(ByVal sql As String, ByVal con As SqlCeConnection)
            Command = New SqliteCommand(sql, con.Connection)
            Parameters = New SqlCeParameterCollection(Command)
        End Sub

        Public Function ExecuteReader() As SqlCeDataReader
            Return New SqlCeDataReader(Command.ExecuteReader())
        End Function

        ' A SQLite reader can tell HasRows too, so the scrollable result set is a plain reader.
        Public Function ExecuteResultSet(ByVal options As ResultSetOptions) As SqlCeDataReader
            Return ExecuteReader()
        End Function

        Public Function ExecuteScalar() As Object
            Return Command.ExecuteScalar()
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Command.ExecuteNonQuery()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Command.Dispose()
        End Sub
    End Class

    Public Class SqlCeParameterCollection
        Private ReadOnly command As SqliteCommand

        Friend Sub New(ByVal command As SqliteCommand)
            Me.command = command
        End Sub

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            ' SQLite binds "?" only to unnamed parameters, so a "?" command takes them by position.
            Dim name As String = If(command.CommandText.Contains("?"), Nothing, "@" & parameterName.TrimStart("@"c))
            command.Parameters.Add(New SqliteParameter(name, If(value, DBNull.Value)))
        End Sub
    End Class

    Public Class SqlCeDataReader
        Private ReadOnly reader As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            Me.reader = reader
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return reader.HasRows
            End Get
        End Property

        Public ReadOnly Property VisibleFieldCount As Integer
            Get
                Return reader.VisibleFieldCount
            End Get
        End Property

        Public Function Read() As Boolean
            Return reader.Read()
        End Function

        Public Function GetString(ByVal ordinal As Integer) As String
            Return reader.GetString(ordinal)
        End Function

        Public Function GetValue(ByVal ordinal As Integer) As Object
            Return reader.GetValue(ordinal)
        End Function

        Public Sub Close()
            reader.Close()
        End Sub
    End Class

    Public Class SqlCeDataAdapter
        Public Property SelectCommand As SqlCeCommand

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return New SqliteDataAdapter(SelectCommand.Command).Fill(dataSet, srcTable)
        End Function
    End Class

End Namespace
