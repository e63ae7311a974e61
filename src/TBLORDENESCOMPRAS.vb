' Extends _pedidosp1_2000 with a search of pedidosp1_2000 rows whose NUMERO contains the given
' text, returned as a DataTable filled through a per-call connection.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads
Imports System.Configuration


Public Class TBLORDENESCOMPRAS
    Inherits _pedidosp1_2000
    Public Sub New()
        MyBase.New()
    End Sub

    Public Function ListarFacturasPorNumero(ByVal Numero As String) As DataTable
        '*********************************************************************
        '***** creando cadena de conexión y accediendo a la base original inicial
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
        objconexion.ConnectionString = CadenaConexion
        objconexion.Open()
        '*********************************************************************

        'creamos la instruccion sql que se va a ejecutar 
        Dim Sql As String = "SELECT * FROM pedidosp1_2000 WHERE NUMERO LIKE '%' + @NUMERO + '%'"

        Dim DS As New DataSet
        Dim da As New SqlDataAdapter
        Dim CMD As New SqlCommand
        CMD.Connection = objconexion
        CMD.CommandText = Sql
        CMD.CommandType = CommandType.Text
        ' A Nothing Numero becomes an empty string, and '%' + '' + '%' then matches every row with
        ' a non-null NUMERO.
        CMD.Parameters.AddWithValue("NUMERO", If(Numero, String.Empty))
        CMD.CommandTimeout = 120
        da.SelectCommand = CMD
        Try
            da.Fill(DS, "pedidosp1_2000")
        Finally
            ' Dispose also closes the connection and runs even when Fill throws; the filled table
            ' is disconnected, so it can still be returned afterwards.
            objconexion.Dispose()
        End Try
        Return DS.Tables("pedidosp1_2000")
    End Function

End Class
