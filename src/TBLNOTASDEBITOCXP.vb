' Extends _nd_cxp1_2000 with a search of table nd_cxp1_2000 by partial numero, returning the
' matching rows as a DataTable. The connection is opened per call inside a Using block, so it is
' disposed whether Fill succeeds or throws.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads
Imports System.Configuration


Public Class TBLNOTASDEBITOCXP
    Inherits _nd_cxp1_2000
    Public Sub New()
        MyBase.New()
    End Sub

    Public Function ListarNotasPorNumero(ByVal Numero As String) As DataTable
        '*********************************************************************
        '***** creando cadena de conexión y accediendo a la base original inicial
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Using objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
            objconexion.ConnectionString = CadenaConexion
            objconexion.Open()
            '*********************************************************************

            'creamos la instruccion sql que se va a ejecutar 

            Dim Sql As String = "SELECT * FROM nd_cxp1_2000 WHERE numero LIKE '%' + @NUMERO + '%'"

            Dim DS As New DataSet
            Dim da As New SqlDataAdapter
            Dim CMD As New SqlCommand
            CMD.Connection = objconexion
            CMD.CommandText = Sql
            CMD.CommandType = CommandType.Text
            CMD.Parameters.AddWithValue("NUMERO", If(Numero, String.Empty))
            CMD.CommandTimeout = 120
            da.SelectCommand = CMD
            da.Fill(DS, "nd_cxp1_2000")
            Return DS.Tables("nd_cxp1_2000")
        End Using
    End Function
End Class
