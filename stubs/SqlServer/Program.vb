' Stand-in for Microsoft SQL Server: a small server that speaks enough TDS for
' System.Data.SqlClient and keeps its data in SQLite. Placeholder; the TDS work fills it.
Module Program
    Sub Main(args As String())
    End Sub
End Module
