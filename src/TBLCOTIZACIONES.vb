' Subclass of _cotiza1_2000 with one search that returns cotiza1_2000 rows whose NUMERO contains
' the given text; it uses its own connection and closes it in a Finally.
Imports System
Imports System.Data
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads
Imports System.Configuration

Public Class TBLCOTIZACIONES
    Inherits _cotiza1_2000

    Public Function ListarFacturasPorNumero(ByVal Numero As String) As DataTable
        Dim Cadena As String
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim Sql As SqlConnection
        Sql = New SqlConnection
        Sql.ConnectionString = Cadena
        Sql.Open()

        Dim Consulta As String
        Consulta = "SELECT * FROM cotiza1_2000 WHERE NUMERO LIKE '%' + @Numero + '%'"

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
            ' The filled table is named TBLCOTIZACIONES rather than after the queried table, and
            ' the return below looks it up by that name. Fill leaves the open connection open,
            ' which is why the Finally calls Close.
            Adapt.Fill(Tabla, "TBLCOTIZACIONES")
        Finally
            Sql.Close()
        End Try

        Return (Tabla.Tables("TBLCOTIZACIONES"))
    End Function

End Class
