' Stand-in for the Access engine's OLE DB provider (Microsoft.ACE.OLEDB.12.0), which does not exist
' here. It holds only the members that ALTATOR calls and hands the SQL on to SQLite through
' Mono.Data.Sqlite, on the file named by the connection string's Data source. A missing database
' file and every SQLite error reach the caller as an OleDbException.

Namespace System.Data

    ''' <summary>
    ''' The framework's System.Data holds its own System.Data.OleDb, so the program can't reference it:
    ''' this is the one value of its CommandBehavior that the program passes.
    ''' </summary>
    Public Enum CommandBehavior
        CloseConnection = 32
    End Enum

End Namespace

Namespace System.Data.OleDb

    Public Class OleDbException
        Inherits Exception

        Public Sub New(ByVal inner As SqliteException)
            MyBase.New(inner.Message, inner)
        End Sub
    End Class

    Friend Module SqliteErrors
        ''' <summary>
        ''' Runs a SQLite call and hands its error on as the OleDbException that callers catch.
        ''' </summary>
        Function Run(Of T)(ByVal work As Func(Of T)) As T
            Try
                Return work()
            Catch ex As SqliteException
                Throw New OleDbException(ex)
            End Try
        End Function
    End Module

    Public Class OleDbConnection
        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Dim file As String = ""
            For Each part In connectionString.Split(";"c)
                Dim pair = part.Split("="c)
                If pair(0).Trim().Equals("Data source", StringComparison.OrdinalIgnoreCase) Then file = pair(1).Trim()
            Next
            Sqlite = New SqliteConnection("Data Source=" & file & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            Try
                Sqlite.Open()
            Catch ex As SqliteException
                Throw New OleDbException(ex)
            End Try
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly text As String

        Public Property Connection As OleDbConnection

        Public Sub New(ByVal commandText As String)
            text = commandText
        End Sub

        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Private Function ToSqlite() As SqliteCommand
            Dim command As New SqliteCommand(text, Connection.Sqlite)
            ' The ? parameters are positional: the values are bound in the order they were added.
            For Each value In Parameters.Values
                command.Parameters.Add(New SqliteParameter() With {.Value = value})
            Next
            Return command
        End Function

        ' The value is the framework's own: with CloseConnection, SQLite closes the connection with the
        ' reader.
        Public Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Return New OleDbDataReader(Run(Function() ToSqlite().ExecuteReader(CInt(behavior))))
        End Function

        ' SQLite can't close a connection while a command of it is still undisposed.
        Public Function ExecuteNonQuery() As Integer
            Using command = ToSqlite()
                Return Run(Function() command.ExecuteNonQuery())
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using command = ToSqlite()
                Return Run(Function() command.ExecuteScalar())
            End Using
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(value)
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly rows As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            rows = reader
        End Sub

        Public Function Read() As Boolean
            Return Run(Function() rows.Read())
        End Function

        Public ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return rows(i)
            End Get
        End Property

        Public Sub Close()
            rows.Close()
        End Sub
    End Class

End Namespace
