' Extends _recibos1_2000 with three helpers: the current identity value of recibos1_2000, the
' column schema of a named table, and a runner that fills a DataTable from caller-given SQL text.
' Each opens and disposes its own connection through Using.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads
Imports System.Configuration

Public Class TBLRECIBOSCAJA
    Inherits _recibos1_2000
    Public Sub New()
        MyBase.New()
    End Sub

    Public Function UltimoFacturaInsertada() As Integer
        Dim Id As Integer
        Dim Id_Object As Object
        Using CN As New SqlConnection
            CN.ConnectionString = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
            CN.Open()
            ' IDENT_CURRENT gives the last identity value generated for recibos1_2000 in any
            ' session, so an insert made by another connection after the caller's own is what
            ' comes back. A NULL result, when the table has no identity or cannot be seen, is
            ' returned as 0.
            Dim CMD As New SqlCommand("SELECT IDENT_CURRENT('recibos1_2000')", CN)
            Id_Object = CMD.ExecuteScalar
            If IsDBNull(Id_Object) Then
                Return 0
            Else
                Id = CType(Id_Object, Integer)
                Return Id
            End If
        End Using
    End Function

    Public Function NombreColumnasGenerico(ByVal NombreTabla As String) As DataTable
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Using objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
            objconexion.ConnectionString = CadenaConexion
            objconexion.Open()
            ' The restriction slots are catalog, schema, table and column; Nothing leaves a slot
            ' open, so the columns of every table named NombreTabla, in any schema, are listed.
            Dim arrRestrictions() As String = New String() {Nothing, Nothing, NombreTabla, Nothing}
            Dim ColumnsTable As DataTable = objconexion.GetSchema("Columns", arrRestrictions)
            Return ColumnsTable
        End Using
    End Function

    Public Function CargarDataTableGenerico(ByVal Sql As String, ByVal NombreTabla As String) As DataTable
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Using objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
            objconexion.ConnectionString = CadenaConexion
            objconexion.Open()
            Dim Datos As New DataSet


            Dim da As New SqlDataAdapter
            Dim CMD As New SqlCommand
            CMD.Connection = objconexion
            CMD.CommandText = Sql
            CMD.CommandTimeout = 120
            da.SelectCommand = CMD
            ' If the SQL produces no result set, no table named NombreTabla is created and Nothing
            ' is returned.
            da.Fill(Datos, NombreTabla)
            Return Datos.Tables(NombreTabla)
        End Using


    End Function
End Class
