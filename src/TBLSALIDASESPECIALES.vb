' Adds ad-hoc ADO.NET queries to the TBLSALIDASESPECIALES entity beside its generated base:
' reading the table's current identity value, listing a table's columns and filling a DataTable
' from a caller's SQL. Each method opens its own SqlConnection, runs one command and closes the
' connection in a Finally block, so no connection state is shared between calls.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports MyGeneration.dOOdads
Imports System.Configuration


Partial Public Class TBLSALIDASESPECIALES
    Inherits _TBLSALIDASESPECIALES


    ''' <summary>
    ''' Reads IDENT_CURRENT for TBLSALIDASESPECIALES through the configured MiConnectionString. A
    ''' NULL result comes back as 0; any other value is implicitly narrowed to Integer, so one above
    ''' Integer.MaxValue throws OverflowException.
    ''' </summary>
    Public Function UltimaSalidaEspecialInsertada() As Integer

        Dim UltimaSalida As Integer
        Dim conStr = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString()
        Dim dbCon As New SqlConnection()
        dbCon.ConnectionString = conStr
        dbCon.Open()

        Dim cmd As New SqlCommand("SELECT IDENT_CURRENT('TBLSALIDASESPECIALES')", dbCon)
        Dim Resultado As Object
        Try
            Resultado = cmd.ExecuteScalar
        Finally
            dbCon.Close()
        End Try
        If IsDBNull(Resultado) Then
            Return 0
        Else
            UltimaSalida = Resultado
            Return UltimaSalida
        End If


    End Function

    ''' <summary>
    ''' Runs the same identity read as UltimaSalidaEspecialInsertada, but against the connection
    ''' string the caller passes in.
    ''' </summary>
    Public Function UltimoEntradaEspecialInsertada2(ByVal Conexion As String) As Integer

        Dim UltimaSalida As Integer

        Dim dbCon As New SqlConnection()
        dbCon.ConnectionString = Conexion
        dbCon.Open()

        Dim cmd As New SqlCommand("SELECT IDENT_CURRENT('TBLSALIDASESPECIALES')", dbCon)
        Dim Resultado As Object
        Try
            Resultado = cmd.ExecuteScalar
        Finally
            dbCon.Close()
        End Try
        If IsDBNull(Resultado) Then
            Return 0
        Else
            UltimaSalida = Resultado
            Return UltimaSalida
        End If


    End Function

    Public Function NombreColumnasGenerico(ByVal NombreTabla As String) As DataTable

        Dim dbCon As SqlConnection
        Dim conStr As String = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString()
        dbCon = New SqlConnection()
        dbCon.ConnectionString = conStr
        dbCon.Open()

        ' SqlClient's Columns restrictions are catalog, owner, table, column; Nothing leaves a
        ' slot unfiltered, so columns of NombreTabla in every schema are returned.
        Dim restricciones As String() = New String() {Nothing, Nothing, NombreTabla, Nothing}
        Dim tabla As DataTable
        Try
            tabla = dbCon.GetSchema("Columns", restricciones)
        Finally
            dbCon.Close()
        End Try
        Return tabla

    End Function

    Public Function CargarDataTableGenerico(ByVal Sql As String, ByVal NombreTabla As String) As DataTable

        Dim dbCon As SqlConnection
        Dim conStr As String = ConfigurationManager.ConnectionStrings("MiConnectionString").ToString()
        dbCon = New SqlConnection()
        dbCon.ConnectionString = conStr
        dbCon.Open()

        Dim consulta As String = Sql
        Dim ds As New DataSet()
        Dim da As New SqlDataAdapter()
        Dim cmd As New SqlCommand()
        cmd.Connection = dbCon
        cmd.CommandText = consulta
        cmd.CommandTimeout = 120
        da.SelectCommand = cmd
        Try
            da.Fill(ds, NombreTabla)
        Finally
            dbCon.Close()
        End Try
        ' Fill names the first result set NombreTabla; if the SQL yields no result set, this
        ' lookup returns Nothing.
        Return ds.Tables(NombreTabla)

    End Function

End Class
