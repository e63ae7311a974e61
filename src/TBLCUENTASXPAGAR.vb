' Subclass of _TBLCUENTASXPAGAR that adds a balance query per nit and mes, plus a generic loader
' for SQL written by the caller. The balance comes from two queries that run one after the other
' on the same open connection, split by the saldo_inicial flag, and their sums are added together.
' Each method opens its own connection from MiConnectionString and closes it in a Finally.
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration
Imports MyGeneration.dOOdads

Public Class TBLCUENTASXPAGAR
    Inherits _TBLCUENTASXPAGAR


    Public Function Saldo(ByVal Nit As String, ByVal Mes As String) As Decimal

        Dim Total As Decimal
        Dim Cadena As String
        Dim Resultado, Resultado2 As Object
        Dim Sql As SqlConnection
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Sql = New SqlConnection
        Sql.ConnectionString = Cadena
        Sql.Open()
        Try
            ' Opening-balance rows (saldo_inicial = 1) with a positive saldo_ini_mes contribute
            ' saldo_ini_mes minus debitos and creditos. Unlike TBLCUENTASXCOBRAR.Saldo, debitos
            ' subtract here too.
            Dim comando = New SqlCommand("SELECT SUM(saldo_ini_mes -(debitos + creditos)) AS SALDO1 " & _
                                         "FROM TBLCUENTASXPAGAR WHERE(saldo_inicial = 1) AND nit=@Nit " & _
                                         "AND mes=@Mes and saldo_ini_mes > 0", Sql)
            comando.Parameters.AddWithValue("@Nit", If(Nit, ""))
            comando.Parameters.AddWithValue("@Mes", If(Mes, ""))
            Resultado = comando.ExecuteScalar()
            If IsDBNull(Resultado) Then
                Resultado = 0
            End If
            ' The other rows contribute valor - (debitos + creditos) with no positivity filter, so
            ' negative rows reduce the total. For example, an opening row of 500-100-50 = 350 plus
            ' rows of 200-20 = 180 and 100-120 = -20 gives 510.
            Dim comando2 = New SqlCommand("SELECT SUM(valor-(debitos + creditos)) AS SALDO1 " & _
                                         "FROM TBLCUENTASXPAGAR WHERE(saldo_inicial = 0) AND nit=@Nit " & _
                                         "AND mes=@Mes ", Sql)
            comando2.Parameters.AddWithValue("@Nit", If(Nit, ""))
            comando2.Parameters.AddWithValue("@Mes", If(Mes, ""))
            Resultado2 = comando2.ExecuteScalar()
            If IsDBNull(Resultado2) Then
                Resultado2 = 0
            End If
            ' Both NULL sums were already replaced by 0, so the late-bound addition always gets
            ' two numbers, and CDec turns the sum into a Decimal.
            Total = CDec(Resultado + Resultado2)
            Return Total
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

            ' Sql is the query text, executed as given; the Return inside the Try still closes the
            ' connection through the Finally.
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
