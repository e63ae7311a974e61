' Reads inventory balances from SQL Server for a given month. Each row's SALDO is computed in the
' query as (SALDOINICIAL + COMPRAS + ENTRADASESPECIALES) - (VENTAS + SALIDASESPECIALES), over
' TBLMOVIMIENTOS or TBLMOVIMIENTOSPRODUCCION joined to TBLPRODUCTOSN on REFERENCIA. Each function
' opens its own connection from the MiConnectionString entry, binds its filters as parameters,
' runs one query and closes the connection in a Finally block. The functions therefore share no
' state and can be called in any order. Table-returning variants fill a DataSet table named
' Productos and hand it back, while the Decimal variants reduce the result to a single SALDO, 0
' when nothing matches.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads
Imports System.Configuration

''' <summary>
''' Adds balance queries to the members inherited from _TBLMOVIMIENTOS; the parameterless
''' constructor only defers to the base.
''' </summary>
Public Class TBLMOVIMIENTOS
    Inherits _TBLMOVIMIENTOS
    Public Sub New()
        MyBase.New()
    End Sub


    ''' <summary>
    ''' Returns one row per TBLMOVIMIENTOS record for the month and reference, across every BODEGA,
    ''' with product name, unit and three sale prices from TBLPRODUCTOSN. Movements whose REFERENCIA
    ''' has no product row are dropped by the INNER JOIN. Example: SALDOINICIAL 10, COMPRAS 5,
    ''' ENTRADASESPECIALES 2, VENTAS 4, SALIDASESPECIALES 1 give SALDO (10+5+2)-(4+1) = 12.
    ''' </summary>
    Public Function CargarKardexSaldos(ByVal Mes As String, ByVal Referencia As String) As DataTable
        '*********************************************************************
        '***** creando cadena de conexión y accediendo a la base original inicial
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
        objconexion.ConnectionString = CadenaConexion
        ' Opened before the Try, so a failed Open propagates to the caller without reaching the
        ' Finally.
        objconexion.Open()
        '*********************************************************************

        'creamos la instruccion sql que se va a ejecutar 
        Dim Sql As String = "SELECT     TBLMOVIMIENTOS.REFERENCIA, TBLPRODUCTOSN.NOMBRE, TBLMOVIMIENTOS.BODEGA, " & _
        "TBLPRODUCTOSN.UNIDADMEDIDA, TBLMOVIMIENTOS.CCOSTOS, (TBLMOVIMIENTOS.SALDOINICIAL + TBLMOVIMIENTOS.COMPRAS + " & _
        "TBLMOVIMIENTOS.ENTRADASESPECIALES)-(TBLMOVIMIENTOS.VENTAS+TBLMOVIMIENTOS.SALIDASESPECIALES) AS SALDO, " & _
        "TBLPRODUCTOSN.PRECIOVENTA1, TBLPRODUCTOSN.PRECIOVENTA2, TBLPRODUCTOSN.PRECIOVENTA3  " & _
        "FROM         TBLPRODUCTOSN INNER JOIN " & _
        " TBLMOVIMIENTOS ON TBLPRODUCTOSN.REFERENCIA = TBLMOVIMIENTOS.REFERENCIA WHERE MES=@MES AND TBLMOVIMIENTOS.REFERENCIA=@REFERENCIA"

        Dim DS As New DataSet
        Dim da As New SqlDataAdapter
        Dim CMD As New SqlCommand
        CMD.Connection = objconexion
        CMD.CommandText = Sql
        CMD.CommandType = CommandType.Text
        ' The names match the @MES and @REFERENCIA placeholders. A Nothing argument reaches SQL
        ' Server as a parameter with no value and the query fails; CargarKardexSaldosPorBodegaB and
        ' CargarKardexSaldosPorBodegaOrganizado pass If(x, String.Empty) instead.
        CMD.Parameters.AddWithValue("MES", Mes)
        CMD.Parameters.AddWithValue("REFERENCIA", Referencia)

        ' Raises the wait from the SqlCommand default of 30 seconds to 120; a query running longer
        ' throws SqlException.
        CMD.CommandTimeout = 120

        ' Only SelectCommand is set, so this adapter cannot write changes made to the returned
        ' table back to the database.
        da.SelectCommand = CMD
        Try
            ' Fill finds the connection already open and leaves it open, which is why the explicit
            ' Close follows. An empty result still yields a Productos table with the selected
            ' columns and zero rows.
            da.Fill(DS, "Productos")
        Finally
            objconexion.Close()
        End Try
        ' The DataSet is disconnected, so its table stays readable after the connection has been
        ' closed.
        Return DS.Tables("Productos")
    End Function

    ''' <summary>
    ''' Same columns as CargarKardexSaldos but filtered by month and warehouse instead of reference,
    ''' so it lists every product's movement record in one BODEGA; here MES is qualified with
    ''' TBLMOVIMIENTOS.
    ''' </summary>
    Public Function CargarKardexSaldosB(ByVal Mes As String, ByVal Bodega As String) As DataTable
        '*********************************************************************
        '***** creando cadena de conexión y accediendo a la base original inicial
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
        objconexion.ConnectionString = CadenaConexion
        objconexion.Open()
        '*********************************************************************

        'creamos la instruccion sql que se va a ejecutar 
        Dim Sql As String = "SELECT     TBLMOVIMIENTOS.REFERENCIA, TBLPRODUCTOSN.NOMBRE, TBLMOVIMIENTOS.BODEGA, " & _
        "TBLPRODUCTOSN.UNIDADMEDIDA, TBLMOVIMIENTOS.CCOSTOS, (TBLMOVIMIENTOS.SALDOINICIAL + TBLMOVIMIENTOS.COMPRAS + " & _
        "TBLMOVIMIENTOS.ENTRADASESPECIALES)-(TBLMOVIMIENTOS.VENTAS+TBLMOVIMIENTOS.SALIDASESPECIALES) AS SALDO, " & _
        "TBLPRODUCTOSN.PRECIOVENTA1, TBLPRODUCTOSN.PRECIOVENTA2, TBLPRODUCTOSN.PRECIOVENTA3  " & _
        "FROM         TBLPRODUCTOSN INNER JOIN " & _
        " TBLMOVIMIENTOS ON TBLPRODUCTOSN.REFERENCIA = TBLMOVIMIENTOS.REFERENCIA WHERE TBLMOVIMIENTOS.MES=@MES AND TBLMOVIMIENTOS.BODEGA=@BODEGA"


        Dim DS As New DataSet
        Dim da As New SqlDataAdapter
        Dim CMD As New SqlCommand
        CMD.Connection = objconexion
        CMD.CommandText = Sql
        CMD.CommandType = CommandType.Text
        CMD.Parameters.AddWithValue("MES", Mes)
        CMD.Parameters.AddWithValue("BODEGA", Bodega)
        CMD.CommandTimeout = 120

        da.SelectCommand = CMD
        Try
            da.Fill(DS, "Productos")
        Finally
            objconexion.Close()
        End Try
        Return DS.Tables("Productos")
    End Function

    ''' <summary>
    ''' Narrows the query to month, reference and warehouse and reduces the result to its SALDO as a
    ''' Decimal, going through a full DataTable fill to get it.
    ''' </summary>
    Public Function CargarKardexSaldosPorBodega(ByVal Mes As String, ByVal Referencia As String, ByVal Bodega As String) As Decimal
        '*********************************************************************
        '***** creando cadena de conexión y accediendo a la base original inicial
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
        objconexion.ConnectionString = CadenaConexion
        objconexion.Open()
        '*********************************************************************

        'creamos la instruccion sql que se va a ejecutar 
        Dim Sql As String = "SELECT     TBLMOVIMIENTOS.REFERENCIA, TBLPRODUCTOSN.NOMBRE, TBLMOVIMIENTOS.BODEGA, " & _
        "TBLPRODUCTOSN.UNIDADMEDIDA, TBLMOVIMIENTOS.CCOSTOS, (TBLMOVIMIENTOS.SALDOINICIAL + TBLMOVIMIENTOS.COMPRAS + " & _
        "TBLMOVIMIENTOS.ENTRADASESPECIALES)-(TBLMOVIMIENTOS.VENTAS+TBLMOVIMIENTOS.SALIDASESPECIALES) AS SALDO, " & _
        "TBLPRODUCTOSN.PRECIOVENTA1, TBLPRODUCTOSN.PRECIOVENTA2, TBLPRODUCTOSN.PRECIOVENTA3  " & _
        "FROM         TBLPRODUCTOSN INNER JOIN " & _
        " TBLMOVIMIENTOS ON TBLPRODUCTOSN.REFERENCIA = TBLMOVIMIENTOS.REFERENCIA WHERE MES=@MES AND TBLMOVIMIENTOS.REFERENCIA=@REFERENCIA AND TBLMOVIMIENTOS.BODEGA=@BODEGA"

        Dim DS As New DataSet
        Dim da As New SqlDataAdapter
        Dim CMD As New SqlCommand
        CMD.Connection = objconexion
        CMD.CommandText = Sql
        CMD.CommandType = CommandType.Text
        CMD.Parameters.AddWithValue("MES", Mes)
        CMD.Parameters.AddWithValue("REFERENCIA", Referencia)
        CMD.Parameters.AddWithValue("BODEGA", Bodega)
        CMD.CommandTimeout = 120

        da.SelectCommand = CMD
        Try
            ' Rows are copied into memory here, so closing the connection in the Finally does not
            ' affect the loop below.
            da.Fill(DS, "Productos")
        Finally
            objconexion.Close()
        End Try
        ' Stays 0 when no row matches, so an absent movement reads as a zero balance.
        Dim Saldo As Decimal = 0
        ' When several rows match, each one overwrites Saldo and the last row in fill order wins;
        ' the query has no ORDER BY, so which row comes last is up to the server.
        For Each DRow As DataRow In DS.Tables("Productos").Rows()
            ' The Object is converted implicitly to Decimal; a NULL in any operand makes the whole
            ' SQL sum NULL, which arrives as DBNull and throws InvalidCastException here.
            Saldo = DRow.Item("SALDO")
        Next
        Return Saldo
    End Function

    ''' <summary>
    ''' Same filter as CargarKardexSaldosPorBodega, but selects only SALDO and reads it with
    ''' ExecuteScalar, which takes the first column of the first row without a DataSet. With several
    ''' matching rows the first one is used rather than the last.
    ''' </summary>
    Public Function CargarKardexSaldosPorBodegaB(ByVal Mes As String, ByVal Referencia As String, ByVal Bodega As String) As Decimal
        '*********************************************************************
        '***** creando cadena de conexión y accediendo a la base original inicial
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
        objconexion.ConnectionString = CadenaConexion
        objconexion.Open()
        '*********************************************************************

        'creamos la instruccion sql que se va a ejecutar 
        Dim Sql As String = "SELECT      (TBLMOVIMIENTOS.SALDOINICIAL + TBLMOVIMIENTOS.COMPRAS + " & _
        "TBLMOVIMIENTOS.ENTRADASESPECIALES)-(TBLMOVIMIENTOS.VENTAS+TBLMOVIMIENTOS.SALIDASESPECIALES) AS SALDO " & _
        " FROM         TBLPRODUCTOSN INNER JOIN " & _
        " TBLMOVIMIENTOS ON TBLPRODUCTOSN.REFERENCIA = TBLMOVIMIENTOS.REFERENCIA WHERE MES=@MES AND TBLMOVIMIENTOS.REFERENCIA=@REFERENCIA AND TBLMOVIMIENTOS.BODEGA=@BODEGA"

        ' No CommandTimeout is set in this function, so the SqlCommand default of 30 seconds
        ' applies.
        Dim CMD As New SqlCommand
        CMD.Connection = objconexion
        CMD.CommandText = Sql
        CMD.CommandType = CommandType.Text
        ' Nothing arguments are sent as empty strings, so they match only rows whose key is stored
        ' empty, and otherwise the result is 0.
        CMD.Parameters.AddWithValue("MES", If(Mes, String.Empty))
        CMD.Parameters.AddWithValue("REFERENCIA", If(Referencia, String.Empty))
        CMD.Parameters.AddWithValue("BODEGA", If(Bodega, String.Empty))

        Dim Saldo As Decimal = 0
        Dim resultado As Object
        Try
            ' A server error propagates after the Finally has closed the connection, so no 0 is
            ' returned on failure.
            resultado = CMD.ExecuteScalar()
        Finally
            ' Closed before the value is converted, whether or not ExecuteScalar succeeded.
            objconexion.Close()
        End Try
        ' ExecuteScalar returns Nothing when the query yields no rows, leaving Saldo at 0. A row
        ' whose SALDO is NULL comes back as DBNull.Value, which is not Nothing and makes
        ' Convert.ToDecimal throw InvalidCastException.
        If resultado Is Nothing Then
        Else
            Saldo = Convert.ToDecimal(resultado)
        End If
        Return Saldo

    End Function


    ''' <summary>
    ''' Same query text, parameter handling and result rules as CargarKardexSaldosPorBodegaB,
    ''' including the default 30-second timeout and the 0 returned when no row matches.
    ''' </summary>
    Public Function CargarKardexSaldosPorBodegaOrganizado(ByVal Mes As String, ByVal Referencia As String, ByVal Bodega As String) As Decimal
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
        objconexion.ConnectionString = CadenaConexion
        objconexion.Open()

        Dim Sql As String = "SELECT      (TBLMOVIMIENTOS.SALDOINICIAL + TBLMOVIMIENTOS.COMPRAS + " & _
        "TBLMOVIMIENTOS.ENTRADASESPECIALES)-(TBLMOVIMIENTOS.VENTAS+TBLMOVIMIENTOS.SALIDASESPECIALES) AS SALDO " & _
        " FROM         TBLPRODUCTOSN INNER JOIN " & _
        " TBLMOVIMIENTOS ON TBLPRODUCTOSN.REFERENCIA = TBLMOVIMIENTOS.REFERENCIA WHERE MES=@MES AND TBLMOVIMIENTOS.REFERENCIA=@REFERENCIA AND TBLMOVIMIENTOS.BODEGA=@BODEGA"

        Dim CMD As New SqlCommand
        CMD.Connection = objconexion
        CMD.CommandText = Sql
        CMD.CommandType = CommandType.Text
        CMD.Parameters.AddWithValue("MES", If(Mes, String.Empty))
        CMD.Parameters.AddWithValue("REFERENCIA", If(Referencia, String.Empty))
        CMD.Parameters.AddWithValue("BODEGA", If(Bodega, String.Empty))

        Dim Saldo As Decimal = 0
        Dim resultado As Object
        Try
            resultado = CMD.ExecuteScalar()
        Finally
            objconexion.Close()
        End Try
        If resultado Is Nothing Then
        Else
            Saldo = Convert.ToDecimal(resultado)
        End If
        Return Saldo

    End Function
    ''' <summary>
    ''' Reads TBLMOVIMIENTOSPRODUCCION instead of TBLMOVIMIENTOS and adds its LOTE and ROLLO
    ''' columns. Rows come back as stored, one per matching record, with no grouping or summing
    ''' across them.
    ''' </summary>
    Public Function CargarKardexSaldosProduccion(ByVal Mes As String, ByVal Referencia As String, ByVal Bodega As String) As DataTable
        '*********************************************************************
        '***** creando cadena de conexión y accediendo a la base original inicial
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
        objconexion.ConnectionString = CadenaConexion
        objconexion.Open()
        '*********************************************************************

        'creamos la instruccion sql que se va a ejecutar 
        Dim Sql As String = "SELECT     TBLMOVIMIENTOSPRODUCCION.REFERENCIA, TBLPRODUCTOSN.NOMBRE, TBLMOVIMIENTOSPRODUCCION.BODEGA,TBLMOVIMIENTOSPRODUCCION.LOTE,TBLMOVIMIENTOSPRODUCCION.ROLLO, " & _
        "TBLPRODUCTOSN.UNIDADMEDIDA, TBLMOVIMIENTOSPRODUCCION.CCOSTOS, (TBLMOVIMIENTOSPRODUCCION.SALDOINICIAL + TBLMOVIMIENTOSPRODUCCION.COMPRAS + " & _
        "TBLMOVIMIENTOSPRODUCCION.ENTRADASESPECIALES)-(TBLMOVIMIENTOSPRODUCCION.VENTAS+TBLMOVIMIENTOSPRODUCCION.SALIDASESPECIALES) AS SALDO, " & _
        "TBLPRODUCTOSN.PRECIOVENTA1, TBLPRODUCTOSN.PRECIOVENTA2, TBLPRODUCTOSN.PRECIOVENTA3  " & _
        "FROM         TBLPRODUCTOSN INNER JOIN " & _
        " TBLMOVIMIENTOSPRODUCCION ON TBLPRODUCTOSN.REFERENCIA = TBLMOVIMIENTOSPRODUCCION.REFERENCIA WHERE MES=@MES AND TBLMOVIMIENTOSPRODUCCION.REFERENCIA=@REFERENCIA AND TBLMOVIMIENTOSPRODUCCION.BODEGA=@BODEGA"

        Dim DS As New DataSet
        Dim da As New SqlDataAdapter
        Dim CMD As New SqlCommand
        CMD.Connection = objconexion
        CMD.CommandText = Sql
        CMD.CommandType = CommandType.Text
        CMD.Parameters.AddWithValue("MES", Mes)
        CMD.Parameters.AddWithValue("REFERENCIA", Referencia)
        CMD.Parameters.AddWithValue("BODEGA", Bodega)
        CMD.CommandTimeout = 120

        da.SelectCommand = CMD
        Try
            da.Fill(DS, "Productos")
        Finally
            objconexion.Close()
        End Try
        Return DS.Tables("Productos")
    End Function

    ''' <summary>
    ''' Runs the same query text as CargarKardexSaldosPorBodega but returns the whole Productos
    ''' table instead of one Decimal, leaving the choice among several matching rows to the caller.
    ''' </summary>
    Public Function CargarKardexSaldosNuevo(ByVal Mes As String, ByVal Referencia As String, ByVal Bodega As String) As DataTable
        '*********************************************************************
        '***** creando cadena de conexión y accediendo a la base original inicial
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
        objconexion.ConnectionString = CadenaConexion
        objconexion.Open()
        '*********************************************************************

        'creamos la instruccion sql que se va a ejecutar 
        Dim Sql As String = "SELECT     TBLMOVIMIENTOS.REFERENCIA, TBLPRODUCTOSN.NOMBRE, TBLMOVIMIENTOS.BODEGA, " & _
        "TBLPRODUCTOSN.UNIDADMEDIDA, TBLMOVIMIENTOS.CCOSTOS, (TBLMOVIMIENTOS.SALDOINICIAL + TBLMOVIMIENTOS.COMPRAS + " & _
        "TBLMOVIMIENTOS.ENTRADASESPECIALES)-(TBLMOVIMIENTOS.VENTAS+TBLMOVIMIENTOS.SALIDASESPECIALES) AS SALDO, " & _
        "TBLPRODUCTOSN.PRECIOVENTA1, TBLPRODUCTOSN.PRECIOVENTA2, TBLPRODUCTOSN.PRECIOVENTA3  " & _
        "FROM         TBLPRODUCTOSN INNER JOIN " & _
        " TBLMOVIMIENTOS ON TBLPRODUCTOSN.REFERENCIA = TBLMOVIMIENTOS.REFERENCIA WHERE MES=@MES AND TBLMOVIMIENTOS.REFERENCIA=@REFERENCIA AND TBLMOVIMIENTOS.BODEGA=@BODEGA"

        Dim DS As New DataSet
        Dim da As New SqlDataAdapter
        Dim CMD As New SqlCommand
        CMD.Connection = objconexion
        CMD.CommandText = Sql
        CMD.CommandType = CommandType.Text
        CMD.Parameters.AddWithValue("MES", Mes)
        CMD.Parameters.AddWithValue("REFERENCIA", Referencia)
        CMD.Parameters.AddWithValue("BODEGA", Bodega)
        CMD.CommandTimeout = 120

        da.SelectCommand = CMD
        Try
            da.Fill(DS, "Productos")
        Finally
            objconexion.Close()
        End Try
        Return DS.Tables("Productos")
    End Function

    ''' <summary>
    ''' Month-and-warehouse listing like CargarKardexSaldosB; the only difference in the query is
    ''' that MES is left unqualified in the WHERE clause.
    ''' </summary>
    Public Function CargarKardexSaldosPorBodegaL(ByVal Mes As String, ByVal Bodega As String) As DataTable
        '*********************************************************************
        '***** creando cadena de conexión y accediendo a la base original inicial
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
        objconexion.ConnectionString = CadenaConexion
        objconexion.Open()
        '*********************************************************************

        'creamos la instruccion sql que se va a ejecutar 
        Dim Sql As String = "SELECT     TBLMOVIMIENTOS.REFERENCIA, TBLPRODUCTOSN.NOMBRE, TBLMOVIMIENTOS.BODEGA, " & _
        "TBLPRODUCTOSN.UNIDADMEDIDA, TBLMOVIMIENTOS.CCOSTOS, (TBLMOVIMIENTOS.SALDOINICIAL + TBLMOVIMIENTOS.COMPRAS + " & _
        "TBLMOVIMIENTOS.ENTRADASESPECIALES)-(TBLMOVIMIENTOS.VENTAS+TBLMOVIMIENTOS.SALIDASESPECIALES) AS SALDO, " & _
        "TBLPRODUCTOSN.PRECIOVENTA1, TBLPRODUCTOSN.PRECIOVENTA2, TBLPRODUCTOSN.PRECIOVENTA3  " & _
        "FROM         TBLPRODUCTOSN INNER JOIN " & _
        " TBLMOVIMIENTOS ON TBLPRODUCTOSN.REFERENCIA = TBLMOVIMIENTOS.REFERENCIA WHERE MES=@MES  AND TBLMOVIMIENTOS.BODEGA=@BODEGA"

        Dim DS As New DataSet
        Dim da As New SqlDataAdapter
        Dim CMD As New SqlCommand
        CMD.Connection = objconexion
        CMD.CommandText = Sql
        CMD.CommandType = CommandType.Text
        CMD.Parameters.AddWithValue("MES", Mes)
        CMD.Parameters.AddWithValue("BODEGA", Bodega)
        CMD.CommandTimeout = 120
        da.SelectCommand = CMD
        Try
            da.Fill(DS, "Productos")
        Finally
            objconexion.Close()
        End Try
        Return DS.Tables("Productos")
    End Function

    ''' <summary>
    ''' Production-table variant filtered only by month and reference, so rows for that reference
    ''' from every BODEGA, LOTE and ROLLO come back together.
    ''' </summary>
    Public Function CargarKardexSaldosProduccionLista(ByVal Mes As String, ByVal Referencia As String) As DataTable
        '*********************************************************************
        '***** creando cadena de conexión y accediendo a la base original inicial
        Dim CadenaConexion As String = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString
        Dim objconexion As New SqlConnection 'instanciamos un objeto de tipo conexion
        objconexion.ConnectionString = CadenaConexion
        objconexion.Open()
        '*********************************************************************

        'creamos la instruccion sql que se va a ejecutar 
        Dim Sql As String = "SELECT     TBLMOVIMIENTOSPRODUCCION.REFERENCIA, TBLPRODUCTOSN.NOMBRE, TBLMOVIMIENTOSPRODUCCION.BODEGA,TBLMOVIMIENTOSPRODUCCION.LOTE,TBLMOVIMIENTOSPRODUCCION.ROLLO, " & _
        "TBLPRODUCTOSN.UNIDADMEDIDA, TBLMOVIMIENTOSPRODUCCION.CCOSTOS, (TBLMOVIMIENTOSPRODUCCION.SALDOINICIAL + TBLMOVIMIENTOSPRODUCCION.COMPRAS + " & _
        "TBLMOVIMIENTOSPRODUCCION.ENTRADASESPECIALES)-(TBLMOVIMIENTOSPRODUCCION.VENTAS+TBLMOVIMIENTOSPRODUCCION.SALIDASESPECIALES) AS SALDO, " & _
        "TBLPRODUCTOSN.PRECIOVENTA1, TBLPRODUCTOSN.PRECIOVENTA2, TBLPRODUCTOSN.PRECIOVENTA3  " & _
        "FROM         TBLPRODUCTOSN INNER JOIN " & _
        " TBLMOVIMIENTOSPRODUCCION ON TBLPRODUCTOSN.REFERENCIA = TBLMOVIMIENTOSPRODUCCION.REFERENCIA WHERE MES=@MES AND TBLMOVIMIENTOSPRODUCCION.REFERENCIA=@REFERENCIA "

        Dim DS As New DataSet
        Dim da As New SqlDataAdapter
        Dim CMD As New SqlCommand
        CMD.Connection = objconexion
        CMD.CommandText = Sql
        CMD.CommandType = CommandType.Text
        CMD.Parameters.AddWithValue("MES", Mes)
        CMD.Parameters.AddWithValue("REFERENCIA", Referencia)
        CMD.CommandTimeout = 120

        da.SelectCommand = CMD
        Try
            da.Fill(DS, "Productos")
        Finally
            objconexion.Close()
        End Try
        Return DS.Tables("Productos")
    End Function

End Class
