' Subclass of _TBLCUENTASXCOBRAR that adds queries over TBLCUENTASXCOBRAR filtered by nit and mes,
' plus a generic loader for SQL written by the caller. Each row's balance is taken as valor +
' saldo_ini_mes + debitos - creditos, and both filtered queries consider only rows where that
' balance is positive. Every method opens its own connection from MiConnectionString and closes it
' in a Finally, so calls share no state and can come in any order.
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration
Imports MyGeneration.dOOdads

Public Class TBLCUENTASXCOBRAR
    Inherits _TBLCUENTASXCOBRAR

    Public Function Saldo(ByVal Nit As String, ByVal Mes As String) As Decimal

        Dim Total As Decimal
        Dim Cadena As String
        Dim Resultado As Object
        Dim Sql As SqlConnection
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Sql = New SqlConnection
        Sql.ConnectionString = Cadena
        Sql.Open()
        Try
            ' The query adds up only the positive per-row balances. Rows with balances 100, -30
            ' and 50 give 150, because the -30 row is excluded. With no matching rows SUM yields
            ' NULL, which becomes 0 below.
            Dim comando = New SqlCommand("SELECT SUM(valor + saldo_ini_mes + debitos - (creditos)) AS SALDO1 " & _
                                         "FROM TBLCUENTASXCOBRAR WHERE nit=@Nit " & _
                                         "AND mes=@Mes and   (valor + saldo_ini_mes + debitos - (creditos)) > 0 ", Sql)
            comando.Parameters.AddWithValue("@Nit", If(Nit, ""))
            comando.Parameters.AddWithValue("@Mes", If(Mes, ""))

            Resultado = comando.ExecuteScalar()

            If IsDBNull(Resultado) Then
                Resultado = 0
            End If

            Total = CDec(Resultado)

            Return Total
        Finally
            Sql.Close()
        End Try

    End Function

    ''' <summary>
    ''' Sql is the query text, run unchanged with no parameters, and the table is stored and fetched
    ''' under NombreTabla. The Return inside the Try still runs the Finally, so the connection is
    ''' closed.
    ''' </summary>
    Public Function CargarDataTableGenerico(ByVal Sql As String, ByVal NombreTabla As String) As DataTable

        Dim Cadena As String
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim Conecction As SqlConnection
        Conecction = New SqlConnection
        Conecction.ConnectionString = Cadena
        Conecction.Open()
        Try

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

    Public Function RetornarFacturasVencidas(ByVal Nit As String, ByVal Mes As String) As Integer
        Dim Cadena As String
        Dim Resultado As Object
        Dim Sql As SqlConnection
        Cadena = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Sql = New SqlConnection
        Sql.ConnectionString = Cadena
        Sql.Open()
        Try
            ' Counts positive-balance rows whose VENCIMIENTO plus 10 days is earlier than the
            ' server's current time. The comparison is strict, so a row due at midnight on day D
            ' is counted only from just after midnight of day D+10.
            Dim comando = New SqlCommand("SELECT COUNT(*) FROM TBLCUENTASXCOBRAR WHERE DATEADD(day,10,TBLCUENTASXCOBRAR.VENCIMIENTO) < GETDATE() AND nit=@Nit and mes=@Mes and  (valor + saldo_ini_mes + debitos - (creditos)) > 0", Sql)
            comando.Parameters.AddWithValue("@Nit", If(Nit, ""))
            comando.Parameters.AddWithValue("@Mes", If(Mes, ""))
            Resultado = comando.ExecuteScalar()

            If IsDBNull(Resultado) Then
                Resultado = 0
            End If
            ' The Return inside the Try still passes through the Finally, so the connection closes
            ' before the count reaches the caller.
            Return Convert.ToInt32(Resultado)
        Finally
            Sql.Close()
        End Try

    End Function

End Class
