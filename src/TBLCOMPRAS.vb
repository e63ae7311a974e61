' Subclass of _compras1_2000 that adds standalone database helpers. Each helper opens its own
' SqlConnection from the MiConnectionString entry, runs one command or fill, and closes the
' connection in a Finally, so calls share no state and can run in any order. The helpers read the
' latest identity value of TBLCOMPRAS, list the column schema of a named table, search
' compras1_2000 by partial numero, and fill a DataTable from SQL text written by the caller.
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration

Public Class TBLCOMPRAS
    Inherits _compras1_2000
    ''' <summary>
    ''' Returns IDENT_CURRENT for TBLCOMPRAS, the last identity value SQL Server generated for that
    ''' table in any session, or 0 when the function yields NULL.
    ''' </summary>
    Public Function UltimoCompraInsertada() As Integer
        Dim Maximo As Integer
        Dim Cadena As String
        Dim Resultado As Object
        Dim Sql As SqlConnection
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Sql = New SqlConnection
        Sql.ConnectionString = Cadena
        Sql.Open()
        Dim comando = New SqlCommand("SELECT IDENT_CURRENT('TBLCOMPRAS')", Sql)
        Try
            Resultado = comando.ExecuteScalar()
        Finally
            Sql.Close()
        End Try
        ' Resultado is already a local value when the Finally closes the connection. Assigning it
        ' to an Integer narrows the numeric result and throws OverflowException above
        ' Int32.MaxValue.
        If IsDBNull(Resultado) Then
            Return 0
        Else
            Maximo = Resultado
            Return Maximo
        End If
    End Function

    Public Function NombreColumnasGenerico(ByVal NombreTabla As String) As DataTable
        Dim Cadena As String
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim Sql As SqlConnection
        Sql = New SqlConnection
        Sql.ConnectionString = Cadena
        Sql.Open()

        ' Columnas(3) declares four slots, 0 to 3, which SqlClient's Columns collection reads as
        ' catalog, owner, table and column. Only the table slot is set, so the result lists that
        ' table's columns under every owner, one row per column.
        Dim Columnas(3) As String
        Columnas(2) = NombreTabla
        Dim cols As DataTable
        Try
            cols = Sql.GetSchema("Columns", Columnas)
        Finally
            Sql.Close()
        End Try

        Return cols
    End Function
    Public Function ListarComprasPorNumero(ByVal Numero As String) As DataTable
        Dim Cadena As String
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim Sql As SqlConnection
        Sql = New SqlConnection
        Sql.ConnectionString = Cadena
        Sql.Open()

        Dim Consulta As String
        ' This is a substring match: Numero 12 matches numero values 12, 0120 or 312. A Nothing
        ' Numero becomes an empty string, so the pattern is %% and it matches every non-null
        ' numero. A % or _ inside Numero acts as a LIKE wildcard.
        Consulta = "SELECT * FROM compras1_2000 WHERE numero LIKE '%' + @Numero + '%'"

        Dim Tabla As DataSet
        Tabla = New DataSet
        Dim Adapt As SqlDataAdapter
        Adapt = New SqlDataAdapter
        Dim Comm As SqlCommand
        Comm = New SqlCommand
        Comm.Connection = Sql
        Comm.CommandText = Consulta
        Comm.Parameters.AddWithValue("@Numero", If(Numero, ""))
        Comm.CommandType = CommandType.Text
        Comm.CommandTimeout = 120
        Adapt.SelectCommand = Comm
        Try
            ' Fill leaves an already-open connection open, so the Finally must close it. The table
            ' is filled under the name compras1_2000, and the return below must look it up by that
            ' same name.
            Adapt.Fill(Tabla, "compras1_2000")
        Finally
            Sql.Close()
        End Try

        Return (Tabla.Tables("compras1_2000"))

    End Function


    ''' <summary>
    ''' Here Sql is the query text, not a connection, and it runs as given with no parameters. If
    ''' the text returns several result sets, Fill names them NombreTabla, NombreTabla1 and so on,
    ''' and only the first is returned.
    ''' </summary>
    Public Function CargarDataTableGenerico(ByVal Sql As String, ByVal NombreTabla As String) As DataTable

        Dim Cadena As String
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim Conecction As SqlConnection
        Conecction = New SqlConnection
        Conecction.ConnectionString = Cadena
        Conecction.Open()

        Dim Consulta As String = Sql
        Dim Tabla As DataSet = New DataSet
        Dim Adapt As SqlDataAdapter = New SqlDataAdapter
        Dim Comm As SqlCommand = New SqlCommand
        Comm.Connection = Conecction
        Comm.CommandText = Consulta
        Comm.CommandTimeout = 120
        Adapt.SelectCommand = Comm
        Try
            Adapt.Fill(Tabla, NombreTabla)
        Finally
            Conecction.Close()
        End Try

        Return (Tabla.Tables(NombreTabla))

    End Function
End Class
