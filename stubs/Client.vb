' Stand-in for Oracle's ODP.NET client: SQLite in memory, made by ORACLE_CONTEXT's script.
Public Class OracleConnection
    Implements IDisposable
    Friend Inner As New SqliteConnection("Data Source=:memory:")
    ''' <summary>
    ''' The connection string is ignored in this stub, unlike ODP.NET, which uses it to choose the
    ''' database to connect to.
    ''' </summary>
    Public Sub New(connectionString As String)
    End Sub
    Public Sub Open()
        Inner.Open()
        If Environ("ORACLE_CONTEXT") <> "" Then Call New SqliteCommand(IO.File.ReadAllText(Environ("ORACLE_CONTEXT")), Inner).ExecuteNonQuery()
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Inner.Dispose()
    End Sub
End Class

Public Class OracleCommand
    Implements IDisposable
    ReadOnly Inner As SqliteCommand
    Public Sub New(commandText As String, connection As OracleConnection)
        Inner = New SqliteCommand(commandText, connection.Inner)
    End Sub
    Public Function ExecuteReader() As OracleDataReader
        Return New OracleDataReader With {.Inner = Inner.ExecuteReader()}
    End Function
    Public Sub Dispose() Implements IDisposable.Dispose
        Inner.Dispose()
    End Sub
End Class

Public Class OracleDataReader
    Implements IDisposable
    Friend Inner As SqliteDataReader
    Public Function Read() As Boolean
        Return Inner.Read()
    End Function
    Public Sub Close() Implements IDisposable.Dispose
        Inner.Close()
    End Sub
End Class

Namespace Global.Oracle.DataAccess.Types
    Public Structure OracleDecimal
        Public Value As Decimal
        Public Shared Narrowing Operator CType(value As OracleDecimal) As Integer
            Return value.Value
        End Operator
    End Structure
End Namespace
