' Subclass of _TBLENTRADASESPECIALES that adds helpers which read the latest identity value of
' TBLENTRADASESPECIALES, list a table's column schema, and fill a DataTable from SQL written by
' the caller. The two identity readers differ only in where the connection string comes from: the
' configured MiConnectionString entry or a string passed in by the caller. Each method opens its
' own connection and closes it in a Finally, so no state is shared and the calls need no
' particular order.
Imports System
Imports System.Data
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Imports System.Configuration

Public Class TBLENTRADASESPECIALES
    Inherits _TBLENTRADASESPECIALES

    Public Function UltimoEntradaEspecialInsertada() As Integer
        Dim Resultado As Object
        Dim Maximo As Integer
        Dim Cadena As String
        Dim Sql As SqlConnection
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Sql = New SqlConnection
        Sql.ConnectionString = Cadena
        Sql.Open()
        Try
            ' IDENT_CURRENT gives the last identity value generated for the table in any session,
            ' and a NULL result maps to 0. The Return inside the Try still runs the Finally.
            Dim comando = New SqlCommand("SELECT IDENT_CURRENT('TBLENTRADASESPECIALES')", Sql)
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
    ''' Runs the same query as UltimoEntradaEspecialInsertada, but against the database named by the
    ''' Conexion connection string instead of the configured one.
    ''' </summary>
    Public Function UltimoEntradaEspecialInsertada2(ByVal Conexion As String) As Integer
        Dim Resultado As Object
        Dim Maximo As Integer
        Dim Cadena As String
        Dim Sql As SqlConnection
        Cadena = Conexion
        Sql = New SqlConnection
        Sql.ConnectionString = Cadena
        Sql.Open()
        Try
            Dim comando = New SqlCommand("SELECT IDENT_CURRENT('TBLENTRADASESPECIALES')", Sql)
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

    Public Function NombreColumnasGenerico(ByVal NombreTabla As String) As DataTable
        Dim Cadena As String
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim Sql As SqlConnection
        Sql = New SqlConnection
        Sql.ConnectionString = Cadena
        Sql.Open()
        Try
            ' The four restriction slots, 0 to 3, stand for catalog, owner, table and column; only
            ' the table name is set.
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

            ' Sql is the query text. If it returns several result sets, they are named
            ' NombreTabla, NombreTabla1 and so on, and only the first is returned.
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
