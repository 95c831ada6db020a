' Runs one fixed single-row query readcount times over one shared connection, reading only the
' first row each time and discarding it.
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types
Imports Microsoft.VisualBasic.Strings

Public Class OracleReader
    Public Shared Sub ClrReader(ByVal readcount As OracleDecimal)
        'ロジックはこのあたりに実装されていることになってますが
        Dim sql As String = "SELECT * FROM SCOTT.EMP WHERE EMPNO=7369"
        ' A readcount of zero or less means the loop body never runs.
        Dim execount As Integer = readcount
        Using con As New OracleConnection("context connection=true")
            con.Open()

            For i As Integer = 1 To execount

                ' A new command is built on each pass, while the connection stays open across all
                ' passes.
                Using cmd As New OracleCommand(sql, con)

                    ' データリーダーのインスタンスrdrを生成
                    Using rdr As OracleDataReader = cmd.ExecuteReader()
                        rdr.Read()
                        rdr.Close()
                    End Using
                    cmd.Dispose()
                End Using
            Next
        End Using
    End Sub
End Class
