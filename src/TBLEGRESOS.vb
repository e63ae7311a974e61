' Subclass of _egresos1_2000 with one search that returns egresos1_2000 rows whose numero contains
' the given text, as a DataTable named egresos1_2000.
Imports System
Imports System.Data
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads
Imports System.Configuration

Public Class TBLEGRESOS
    Inherits _egresos1_2000

    Public Function ListarEgresosPorNumero(ByVal Numero As String) As DataTable
        Dim Cadena As String
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim Sql As SqlConnection
        Sql = New SqlConnection
        Sql.ConnectionString = Cadena
        Sql.Open()
        Try

            Dim Consulta As String
            ' A Nothing Numero becomes an empty string, so the pattern is %% and every row with a
            ' non-null numero comes back. A % or _ typed into Numero acts as a wildcard.
            Consulta = "SELECT * FROM egresos1_2000 WHERE numero LIKE '%' + @Numero + '%'"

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
            Adapt.Fill(Tabla, "egresos1_2000")

            Return (Tabla.Tables("egresos1_2000"))
        Finally
            ' Fill leaves the already-open connection open, and this Close runs even after the
            ' Return inside the Try.
            Sql.Close()
        End Try
    End Function

End Class
