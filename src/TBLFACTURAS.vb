' Subclass of _TBLFACTURASN that adds read helpers over the TBLFACTURASN table: its latest
' identity value, partial-match searches by NUMERO (optionally limited to one DOCUMENTO) and by
' NIT, a table's column schema, and a loader for SQL written by the caller. Each method opens a
' connection from the MiConnectionString entry, runs a single command or fill, and closes the
' connection in a Finally, even when a Return inside the Try exits first. No state is kept between
' calls, so they can run in any order.
Imports System
Imports System.Data
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Imports System.Configuration

Public Class TBLFACTURAS
    Inherits _TBLFACTURASN

    Public Function UltimoFacturaInsertada() As Integer
        Dim Maximo As Integer
        Dim Cadena As String
        Dim Resultado As Object
        Dim Sql As SqlConnection
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Sql = New SqlConnection
        Sql.ConnectionString = Cadena
        Sql.Open()
        Try
            ' This reads TBLFACTURASN, not TBLFACTURAS. IDENT_CURRENT gives that table's last
            ' generated identity value in any session, and a NULL result maps to 0. Assigning the
            ' value to an Integer throws OverflowException above Int32.MaxValue.
            Dim comando = New SqlCommand("SELECT IDENT_CURRENT('TBLFACTURASN')", Sql)
            Resultado = comando.ExecuteScalar()
            If IsDBNull(Resultado) Then
                Return 0
            Else
                Maximo = Resultado
                Return Maximo
            End If
        Finally
            Sql.Close()
        End Try
    End Function
    ''' <summary>
    ''' Partial match on NUMERO; an empty Terminal or SINTERMINAL searches every row, and other
    ''' values also require DOCUMENTO = Terminal.
    ''' </summary>
    Public Function ListarFacturasPorNumero(ByVal Numero As String, ByVal Terminal As String) As DataTable
        Dim Cadena As String
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim Sql As SqlConnection
        Sql = New SqlConnection
        Sql.ConnectionString = Cadena
        Sql.Open()
        Try

            Dim Consulta As String = Nothing
            ' Under VB string comparison a Nothing Terminal equals the empty string, so Nothing
            ' also takes the unfiltered branch. Any other value, such as T1, adds an exact match
            ' on DOCUMENTO.
            If Terminal = "" OrElse Terminal = "SINTERMINAL" Then
                Consulta = "SELECT * FROM TBLFACTURASN WHERE NUMERO LIKE '%' + @Numero + '%'"
            Else
                Consulta = "SELECT * FROM TBLFACTURASN WHERE NUMERO LIKE '%' + @Numero + '%' AND DOCUMENTO=@Terminal "
            End If

            Dim Tabla As DataSet
            Tabla = New DataSet
            Dim Adapt As SqlDataAdapter
            Adapt = New SqlDataAdapter
            Dim Comm As SqlCommand
            Comm = New SqlCommand
            Comm.Connection = Sql
            Comm.CommandText = Consulta
            Comm.Parameters.AddWithValue("@Numero", If(Numero, ""))
            ' @Terminal is added in both branches; when the first query is chosen, its text never
            ' references that parameter.
            Comm.Parameters.AddWithValue("@Terminal", If(Terminal, ""))
            Comm.CommandType = CommandType.Text
            Comm.CommandTimeout = 120
            Adapt.SelectCommand = Comm
            ' Fill leaves the already-open connection open, so the Close in the Finally is what
            ' releases it.
            Adapt.Fill(Tabla, "TBLFACTURASN")

            Return (Tabla.Tables("TBLFACTURASN"))
        Finally
            Sql.Close()
        End Try
    End Function

    Public Function ListarFacturasPorNit(ByVal Nit As String) As DataTable
        Dim Cadena As String
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim Sql As SqlConnection
        Sql = New SqlConnection
        Sql.ConnectionString = Cadena
        Sql.Open()
        Try

            Dim Consulta As String
            ' This is a substring match on NIT: a Nit of 900 matches 900123 and 1900. Nothing
            ' becomes an empty string, so %% returns every row with a non-null NIT.
            Consulta = "SELECT * FROM TBLFACTURASN WHERE NIT LIKE '%' + @Nit + '%'"

            Dim Tabla As DataSet
            Tabla = New DataSet
            Dim Adapt As SqlDataAdapter
            Adapt = New SqlDataAdapter
            Dim Comm As SqlCommand
            Comm = New SqlCommand
            Comm.Connection = Sql
            Comm.CommandText = Consulta
            Comm.Parameters.AddWithValue("@Nit", If(Nit, ""))
            Comm.CommandType = CommandType.Text
            Comm.CommandTimeout = 120
            Adapt.SelectCommand = Comm
            Adapt.Fill(Tabla, "TBLFACTURASN")

            Return (Tabla.Tables("TBLFACTURASN"))
        Finally
            Sql.Close()
        End Try
    End Function
    Public Function NombreColumnasGenerico(ByVal NombreTabla As String) As DataTable
        Dim Cadena As String
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim Sql As SqlConnection
        Sql = New SqlConnection
        Sql.ConnectionString = Cadena
        Sql.Open()
        Try

            ' Slots 0 to 3 map to catalog, owner, table and column in the Columns schema
            ' collection. Leaving every slot but the table as Nothing lists that table's columns
            ' across every owner, one row per column.
            Dim Columnas(3) As String
            Columnas(2) = NombreTabla
            Dim cols As DataTable
            cols = Sql.GetSchema("Columns", Columnas)

            Return cols
        Finally
            Sql.Close()
        End Try
    End Function

    Public Function CargarDataTableGenerico(ByVal Sql As String, ByVal NombreTabla As String) As DataTable

        Dim Cadena As String
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim Conecction As SqlConnection
        Conecction = New SqlConnection
        Conecction.ConnectionString = Cadena
        Conecction.Open()
        Try

            ' Sql is the query text, executed as given. If it returns several result sets, Fill
            ' names them NombreTabla, NombreTabla1 and so on, and only the first is returned.
            Dim Consulta As String = Sql
            Dim Tabla As DataSet = New DataSet
            Dim Adapt As SqlDataAdapter = New SqlDataAdapter
            Dim Comm As SqlCommand = New SqlCommand
            Comm.Connection = Conecction
            Comm.CommandText = Consulta
            Comm.CommandTimeout = 120
            Adapt.SelectCommand = Comm
            Adapt.Fill(Tabla, NombreTabla)

            Return (Tabla.Tables(NombreTabla))
        Finally
            Conecction.Close()
        End Try

    End Function
End Class
