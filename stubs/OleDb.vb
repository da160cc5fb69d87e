' Stand-in for System.Data.OleDb and the Access (ACE) provider behind Config.accdb. Mono's
' System.Data.OleDb is not implemented (it throws NotImplementedException, even from finalizers),
' so these classes hand the calls on to SQLite through Mono.Data.Sqlite. The file named by
' "Data Source" is a SQLite database; when it is missing, Open creates it from Config.sql in the
' same folder. Only the members the programs call are here.
' SQL text passes through unchanged: SQLite reads [bracketed] names and binds "?" by position
' and "@name" by name. Parameters added as "?" are added without a name (Mono.Data.Sqlite does
' not bind two parameters of the same name), so they fill the "?" marks in the order added.
' Every caller names its "@x" parameters as they appear in the SQL, each once, so this gives
' OLE DB's positional binding.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Sqlite As SqliteConnection
        Private ReadOnly dbFile As String

        Public Sub New(connectionString As String)
            Dim cs As New Common.DbConnectionStringBuilder() With {.ConnectionString = connectionString}
            dbFile = CStr(cs("Data Source"))
            If Path.DirectorySeparatorChar <> "\"c Then dbFile = dbFile.Replace("\"c, Path.DirectorySeparatorChar)
            Sqlite = New SqliteConnection(New SqliteConnectionStringBuilder() With {.DataSource = dbFile, .FailIfMissing = True}.ToString())
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            If Not File.Exists(dbFile) Then CreateFromScript()
            Sqlite.Open()
        End Sub

        ' First run: builds the database in a temporary file from Config.sql and moves it into place,
        ' so a failed script leaves no half-made database behind.
        Private Sub CreateFromScript()
            Dim script As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(dbFile), "Config.sql"))
            Dim tmp As String = dbFile & ".new"
            File.Delete(tmp)
            Using c As New SqliteConnection(New SqliteConnectionStringBuilder() With {.DataSource = tmp}.ToString())
                c.Open()
                Using cmd As New SqliteCommand(script, c)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            File.Move(tmp, dbFile)
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Private ReadOnly cmd As SqliteCommand

        Public Sub New(cmdText As String, connection As OleDbConnection)
            cmd = New SqliteCommand(cmdText, If(connection Is Nothing, Nothing, connection.Sqlite))
            Parameters = New OleDbParameterCollection(cmd.Parameters)
        End Sub

        Public ReadOnly Property Parameters As OleDbParameterCollection

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(cmd.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return cmd.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return cmd.ExecuteScalar()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            cmd.Dispose()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly list As SqliteParameterCollection

        Friend Sub New(parameters As SqliteParameterCollection)
            list = parameters
        End Sub

        Public Function AddWithValue(parameterName As String, value As Object) As SqliteParameter
            Return list.AddWithValue(If(parameterName = "?", Nothing, parameterName), value)
        End Function
    End Class

    Public Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly rd As SqliteDataReader

        Friend Sub New(reader As SqliteDataReader)
            rd = reader
        End Sub

        Public Function Read() As Boolean
            Return rd.Read()
        End Function

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return rd(name)
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            rd.Dispose()
        End Sub
    End Class

End Namespace
