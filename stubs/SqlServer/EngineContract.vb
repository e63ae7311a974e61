' Stand-in for Microsoft SQL Server (see Program.vb): what the TDS layer hands to the
' engine and what the engine hands back. The TDS layer decodes requests into these
' classes and encodes the answers as tokens; the engine runs the T-SQL on SQLite.

''' <summary>A column of a result set, or the declared type of a parameter.</summary>
Public Class SqlColumn
    Public Name As String = ""
    ''' <summary>Lower-case T-SQL type name; the TDS layer carries int, bigint, smallint, tinyint,
    ''' decimal, numeric, datetime, char, varchar, nvarchar, text, binary and timestamp.</summary>
    Public TypeName As String = "nvarchar"
    ''' <summary>Characters for the character types, bytes for the binary ones, -1 for (max).</summary>
    Public MaxLength As Integer = 4000
    Public Precision As Byte
    Public Scale As Byte
    Public Nullable As Boolean = True
End Class

''' <summary>Rows hold DBNull.Value for NULL, else a value of the column's .NET type
''' (Integer, Long, Short, Byte, Decimal, DateTime, String, Byte()).</summary>
Public Class SqlResultSet
    Public Columns As New List(Of SqlColumn)
    Public Rows As New List(Of Object())
End Class

''' <summary>A parameter of an RPC call (a stored procedure or sp_executesql).</summary>
Public Class SqlParam
    ''' <summary>With its "@".</summary>
    Public Name As String = ""
    ''' <summary>The declared type as the client sent it (Name unused).</summary>
    Public Type As New SqlColumn
    ''' <summary>DBNull.Value for NULL.</summary>
    Public Value As Object = DBNull.Value
    Public IsOutput As Boolean
End Class

Public Enum SqlOutcomeKind
    ''' <summary>A SELECT that returns rows: ResultSet, and RowCount = its row count.</summary>
    ResultSet
    ''' <summary>A statement that changed rows (INSERT, UPDATE, DELETE): RowCount.</summary>
    RowCount
    ''' <summary>An error: the batch or procedure stops here.</summary>
    [Error]
End Enum

''' <summary>One outcome of one statement, in the order the statements ran.</summary>
Public Class SqlOutcome
    Public Kind As SqlOutcomeKind
    Public ResultSet As SqlResultSet
    Public RowCount As Long
    ''' <summary>For errors: SQL Server's number where one fits (e.g. 208 invalid object name,
    ''' 207 invalid column name, 102 syntax error, 2627 primary key violation, 2812 procedure
    ''' not found, 201 missing parameter), else 50000.</summary>
    Public ErrorNumber As Integer
    Public ErrorMessage As String = ""
    Public ErrorSeverity As Byte = 16
    Public ErrorState As Byte = 1
    Public ErrorLine As Integer = 1
    ''' <summary>NOCOUNT was ON when the statement ran: the count is not reported to the client.</summary>
    Public NoCount As Boolean
End Class

Public Class SqlExecution
    Public Outcomes As New List(Of SqlOutcome)
    ''' <summary>The RETURN value of a stored procedure (0 when it ends without one); Nothing for a batch.</summary>
    Public ReturnStatus As Integer?
    ''' <summary>The output parameters of the call, with their final values, in call order.</summary>
    Public OutputParams As New List(Of SqlParam)
End Class
