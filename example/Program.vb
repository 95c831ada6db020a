''' <summary>
''' Main wraps its first argument, converted to Decimal, in an OracleDecimal for ClrReader and
''' reports completion; the test runs Main with and without the ORACLE_CONTEXT setup script.
''' </summary>
Module Program
    Sub Main(args As String())
        Alrelio.Sample.WinDev0612.OracleReader.ClrReader(New Oracle.DataAccess.Types.OracleDecimal With {.Value = args(0)})
        Console.WriteLine("ClrReader(" & args(0) & ") completed")
    End Sub
End Module

<TestClass> Public Class ProgramTest
    <TestMethod> Public Sub ReadsOnTheContextConnection()
        Environment.SetEnvironmentVariable("ORACLE_CONTEXT", "../../../../stubs/scott.sql")
        Program.Main({"3"})
        ' An empty value makes the stub connection's Open skip the setup script.
        Environment.SetEnvironmentVariable("ORACLE_CONTEXT", "")
        Program.Main({"0"})
        StringAssert.Contains(Assert.Throws(Of Exception)(Sub() Program.Main({"1"})).Message, "no such table")
    End Sub
End Class
