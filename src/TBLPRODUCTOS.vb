' Adds product lookups over TBLPRODUCTOSN: a reference-and-name list, a search by partial
' REFERENCIA, a paged version of that search and a count of its matches. Each function opens its
' own connection in a Using block and returns once the data is read. Where Codigo is used, it is
' bound as a parameter, and Nothing becomes an empty string that matches every non-null
' REFERENCIA. The search, page and count share the same LIKE filter, so for one Codigo the count
' equals the number of rows the search returns.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads
Imports System.Configuration


Public Class TBLPRODUCTOS
    Inherits _TBLPRODUCTOSN
    Public Sub New()
        MyBase.New()
    End Sub


    Public Function ListarRefereciasConNombres() As DataTable
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Using objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
            objconexion.ConnectionString = CadenaConexion
            objconexion.Open()
            ' CAST turns REFERENCIA into text of up to 39 characters and SPACE(10) puts ten blanks
            ' between it and NOMBRE: reference A1 with name Tornillo gives A1, ten spaces, then
            ' Tornillo. A NULL NOMBRE makes CampoCombo NULL under SQL Server's default null
            ' concatenation.
            Dim Sql As String = "Select TBLPRODUCTOSN.REFERENCIA, (CAST(TBLPRODUCTOSN.REFERENCIA as Nvarchar(39)) + space(10) +  TBLPRODUCTOSN.NOMBRE) as CampoCombo From TBLPRODUCTOSN"

            Dim Tabla As New DataTable
            Dim da As New SqlDataAdapter
            Dim CMD As New SqlCommand
            CMD.Connection = objconexion
            CMD.CommandText = Sql
            CMD.CommandType = CommandType.Text
            CMD.CommandTimeout = 120
            da.SelectCommand = CMD
            da.Fill(Tabla)
            Return Tabla
        End Using
    End Function

    ''' <summary>
    ''' Returns the products whose REFERENCIA contains Codigo that remain after the first IntSkip
    ''' of them in REFERENCIA order, limited to TamañoPagina rows. With IntSkip 20 and TamañoPagina
    ''' 10, the text built is SELECT TOP 10 ... NOT IN (SELECT TOP 20 REFERENCIA ...).
    ''' </summary>
    Public Function ListarPaginarPorReferencia(ByVal IntSkip As Integer, ByVal TamañoPagina As Integer, ByVal Codigo As String) As DataTable
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Using objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
            objconexion.ConnectionString = CadenaConexion
            objconexion.Open()
            ' Only the Integer page values are concatenated into the text; Codigo stays a
            ' parameter, and the one @CODIGO value is used by both the outer query and the
            ' subquery. With IntSkip 0 the subquery is TOP 0, NOT IN compares against an empty
            ' set, and the first TamañoPagina rows come back.
            Dim Sql As String = "SELECT TOP " & TamañoPagina & " * FROM TBLPRODUCTOSN WHERE REFERENCIA LIKE '%' + @CODIGO + '%' AND REFERENCIA NOT IN (SELECT TOP " & IntSkip & " REFERENCIA FROM TBLPRODUCTOSN WHERE REFERENCIA LIKE '%' + @CODIGO + '%' ORDER BY REFERENCIA) ORDER BY REFERENCIA"
            Dim Tabla As New DataSet
            Dim da As New SqlDataAdapter
            Dim CMD As New SqlCommand
            CMD.Connection = objconexion
            CMD.CommandText = Sql
            CMD.CommandType = CommandType.Text
            CMD.Parameters.AddWithValue("CODIGO", If(Codigo, String.Empty))
            CMD.CommandTimeout = 120
            da.SelectCommand = CMD
            da.Fill(Tabla, "TBLPRODUCTOSN")
            Return Tabla.Tables("TBLPRODUCTOSN")
        End Using

    End Function
    Public Function ListarProductosPorReferencia(ByVal Codigo As String) As DataTable
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Using objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
            objconexion.ConnectionString = CadenaConexion
            objconexion.Open()
            Dim Sql As String = "SELECT * FROM TBLPRODUCTOSN WHERE REFERENCIA LIKE '%' + @CODIGO + '%'"
            Dim Tabla As New DataSet
            Dim da As New SqlDataAdapter
            Dim CMD As New SqlCommand
            CMD.Connection = objconexion
            CMD.CommandText = Sql
            CMD.CommandType = CommandType.Text
            CMD.Parameters.AddWithValue("CODIGO", If(Codigo, String.Empty))
            CMD.CommandTimeout = 120
            da.SelectCommand = CMD
            da.Fill(Tabla, "TBLPRODUCTOSN")

            Return Tabla.Tables("TBLPRODUCTOSN")
        End Using
    End Function

    ''' <summary>
    ''' Counts the rows whose REFERENCIA contains Codigo, using the same filter as
    ''' ListarProductosPorReferencia and ListarPaginarPorReferencia.
    ''' </summary>
    Public Function TotalRegistros(ByVal IntSkip As Integer, ByVal TamañoPagina As Integer, ByVal Codigo As String) As Integer
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Using objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
            objconexion.ConnectionString = CadenaConexion
            objconexion.Open()
            Dim Sql As String = "SELECT COUNT(*)   FROM TBLPRODUCTOSN WHERE REFERENCIA LIKE '%' + @CODIGO + '%' "
            Dim CMD As New SqlCommand
            CMD.Connection = objconexion
            CMD.CommandText = Sql
            CMD.CommandType = CommandType.Text
            CMD.Parameters.AddWithValue("CODIGO", If(Codigo, String.Empty))
            Dim cantidadRegistros As Integer = 0
            ' COUNT(*) without GROUP BY returns exactly one row, so resultado holds the count, 0
            ' when nothing matches.
            Dim resultado As Object = CMD.ExecuteScalar()
            ' Closed here, before the value is converted; the Using still disposes the connection
            ' when the function returns.
            objconexion.Close()
            If resultado Is Nothing Then
            Else
                cantidadRegistros = Convert.ToInt32(resultado)
            End If
            Return cantidadRegistros
        End Using
    End Function

End Class
