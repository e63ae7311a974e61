' Subclass of _gastos1_2000 whose one method, ListarComprasPorNumero, returns gastos1_2000 rows
' whose numero contains the given text, as a DataTable under that table name.
Imports System
Imports System.Data
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads
Imports System.Configuration

Public Class TBLGASTOS
    Inherits _gastos1_2000

    Public Function ListarComprasPorNumero(ByVal Numero As String) As DataTable
        Dim Cadena As String
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim Sql As SqlConnection
        Sql = New SqlConnection
        Sql.ConnectionString = Cadena
        Sql.Open()
        Try

            Dim Consulta As String
            Consulta = "SELECT * FROM gastos1_2000 WHERE numero LIKE '%' + @Numero + '%'"

            Dim Tabla As DataSet
            Tabla = New DataSet
            Dim Adapt As SqlDataAdapter
            Adapt = New SqlDataAdapter
            Dim Comm As SqlCommand
            Comm = New SqlCommand
            Comm.Connection = Sql
            Comm.CommandText = Consulta
            ' A Nothing Numero becomes an empty string, giving the pattern %%, which matches every
            ' non-null numero.
            Comm.Parameters.AddWithValue("@Numero", If(Numero, ""))
            Comm.CommandType = CommandType.Text
            Comm.CommandTimeout = 120
            Adapt.SelectCommand = Comm
            Adapt.Fill(Tabla, "gastos1_2000")

            Return (Tabla.Tables("gastos1_2000"))
        Finally
            ' Dispose also closes the connection, and it runs even when the Return above exits the
            ' Try.
            Sql.Dispose()
        End Try
    End Function
End Class
