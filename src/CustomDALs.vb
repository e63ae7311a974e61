''' <summary>
''' Each class in this file only forwards to its base constructor; TBLORDENESPRODUCCION also adds
''' ListarFacturasPorNumero.
''' </summary>
Public Class AccionesPreventivasCorrectivasDAL
Inherits _AccionesPreventivasCorrectivas

	''' <summary>
	''' The explicit MyBase.New() call is the same call VB would insert by itself, so any setup
	''' these DAL classes get comes from the constructors of their base classes.
	''' </summary>
	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
''' <summary>
''' The class name matches its base except for the DAL suffix and the leading underscore. Most of
''' the DAL-suffixed classes in this file follow that pattern.
''' </summary>
Public Class CaracteristicasCableDAL
Inherits _CaracteristicasCable

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class CaracteristicasPolicarbonatoDAL
Inherits _CaracteristicasPolicarbonato

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class CodigosOperacionesDAL
Inherits _CodigosOperaciones

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
''' <summary>
''' Here the class name is plural while the base _ContactoFotoCelda is singular, so a search for the
''' base must use the base's own spelling.
''' </summary>
Public Class ContactoFotoCeldasDAL
Inherits _ContactoFotoCelda

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class ControlDiarioOperariosDAL
Inherits _ControlDiarioOperarios

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class DetallesControlProcesoInyeccionDAL
Inherits _DetallesControlProcesoInyeccion

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class DetallesControlTemperaturaInyectoraDAL
Inherits _DetallesControlTemperaturaInyectora

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
''' <summary>
''' The same plural-versus-singular gap appears here: Planillas and FotoCeldas in the class,
''' Planilla and FotoCelda in the base.
''' </summary>
Public Class DetallesPlanillasControlFotoCeldasDAL
Inherits _DetallesPlanillaControlFotoCelda

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class EncuestaSatisfaccionClientesDAL
Inherits _EncuestaSatisfaccionClientes

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class OrdenesComprasDAL
Inherits _OrdenesCompras

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class OrdenProduccionEnsambleDAL
Inherits _OrdenProduccionEnsamble

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class OrdenProduccionInyeccionDAL
Inherits _OrdenProduccionInyeccion

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class PeticionesQuejasReclamosDAL
Inherits _PeticionesQuejasReclamos

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class PlanillasControlFotoCeldasDAL
Inherits _PlanillaControlFotoCelda

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class RegistroProductoNoConformeDAL
Inherits _RegistroProductoNoConforme

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class SocializacionControlRegistrosDAL
Inherits _SocializacionControlRegistros

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TiposAccionesDAL
Inherits _TiposAcciones

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TiposArchivosDAL
Inherits _TiposArchivos

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TiposCausasDAL
Inherits _TiposCausas

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class VerificacionConductorEstañadoDAL
Inherits _VerificacionConductorEstañado

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
''' <summary>
''' From here on the classes drop the DAL suffix, and derived and base names often differ only in
''' case, as TBLCOMANDAS over _TblComandas. VB identifiers are case-insensitive, so the leading
''' underscore is what keeps each pair apart.
''' </summary>
Public Class TBLCOMANDAS
Inherits _TblComandas

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TblComprobantes
Inherits _TBLCOMPROBANTES

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLCOSTOS
Inherits _TBLCOSTOS

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLDANE
Inherits _TBLDANE

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TblDetallesSalidasAjustes
Inherits _DetallesSalidasAjustes

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
''' <summary>
''' Nothing in the name FormaPagosPos points to _formaspago_2000, so the Inherits line is the only
''' link between the two.
''' </summary>
Public Class FormaPagosPos
Inherits _formaspago_2000

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLAJUSTE
Inherits _TBLAJUSTE

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLASIGNACIONES
Inherits _TBLASIGNACIONES

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLCOLORES
Inherits _TBLCOLORES

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLCONFIGPLANCREDITO
Inherits _ConfigPlanCredito

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLCONFIGPLANSEPARE
Inherits _ConfigPlanSepare

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLCUOTASPLANSEPARE
Inherits _CuotasPlanSepare

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TblDetallesEntradasAjustes
Inherits _DetallesEntradasAjustes

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
''' <summary>
''' TBLDETALLESLIQUIDACION sits on _Liquidacionordenesprodt2_2000, while TBLLIQUIDACION further down
''' sits on _Liquidacionordenesprodt1_2000. The two bases differ only in that digit.
''' </summary>
Public Class TBLDETALLESLIQUIDACION
Inherits _Liquidacionordenesprodt2_2000

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
''' <summary>
''' This class sits on _ordenesprod2_2000, and TBLORDENESPRODUCCION below sits on
''' _ordenesprod1_2000. ListarFacturasPorNumero in that class queries the ordenesprod1_2000 table by
''' name.
''' </summary>
Public Class TBLDETALLESORDENESPRODUCCION
Inherits _ordenesprod2_2000

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLDETALLESORDENESPRODUCCIONTEXTIL
Inherits _ordenesprodt2_2000

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLDETALLESPLANCREDITO
Inherits _DetallesPlanCredito

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLDETALLESPLANSEPARE
Inherits _DetallesPlanSepare

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class EmpleadosDAL
Inherits _Empleados

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TblEntradasAjustes
Inherits _EntradasAjustes_Encabezado

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TblEntradasMercancia
Inherits _entradasmercancia_encabezado

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TblDetallesEntradasMercancia
Inherits _entradasmercancia_detalles

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLFIGURAS
Inherits _TBLFIGURAS

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLHISTORIALMOVIMIENTOS
Inherits _TblHistorialMovimientos

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLLIQUIDACION
Inherits _Liquidacionordenesprodt1_2000

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLLIQUIDACIONCONFECCION
Inherits _Liquidacionconfeccionesprodt_encabezado

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLLIQUIDACIONCONFECCIONDETALLES
Inherits _Liquidacionconfeccionesprodt_detalles

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLMOVIMIENTOSBANCOS
Inherits _TBLMOVIMIENTOSBANCOS

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLMOVIMIENTOSCONTABLES
Inherits _MovimientosContables

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLMOVIMIENTOSPRODUCCION
Inherits _TBLMOVIMIENTOSPRODUCCION

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLNOTASINTERNAS
Inherits _NotasInternas_Encabezado

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLORDENESCONFECCION
Inherits _ordenesconfeccion_encabezado

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLORDENESCONFECCIONDETALLES
Inherits _ordenesconfeccion_detalles

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
''' <summary>
''' Besides its constructor, this class adds a query method that builds and opens its own
''' connection. That method uses no member of _ordenesprod1_2000.
''' </summary>
Public Class TBLORDENESPRODUCCION
Inherits _ordenesprod1_2000

	Public Sub New()
     MyBase.New()
	End Sub

    ''' <summary>
    ''' Returns production order rows whose NUMERO contains Numero anywhere. For example, "12"
    ''' matches "120", "512" and "0123". An empty or Nothing Numero becomes "%%" and matches every
    ''' row with a non-null NUMERO.
    ''' </summary>
    Public Function ListarFacturasPorNumero( _
        ByVal Numero As String) As DataTable
        'Filtros: Numero
        Dim MyConnectionString As String
        ' The connection is opened before the Try and closed in its Finally, so the close runs
        ' whether Fill returns normally or throws.
        Dim MyConnection As SqlClient.SqlConnection
        'Nos traemos la cadena de conexion con la base
        MyConnectionString = System.Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ToString()
        'Ahora creamos la conexion
        MyConnection = New SqlClient.SqlConnection()
        ' The string comes from the configuration entry named MiConnectionString. If that entry is
        ' absent, the ToString call above throws before any connection object is created.
        MyConnection.ConnectionString = MyConnectionString
        'Abrimos la conexion
        MyConnection.Open()
        Dim sqlst As String
        ' SELECT * returns every column of ordenesprod1_2000, so the returned DataTable's columns
        ' follow that table's schema. The filter value is bound through @Numero rather than joined
        ' into the text, so Numero is not parsed as SQL.
        sqlst = "SELECT * FROM ordenesprod1_2000 WHERE NUMERO LIKE @Numero"
        'Ahora creamos el dataset el cual tendra la informacion
        Dim MyDataSet As DataSet
        Dim MyDataAdapter As SqlClient.SqlDataAdapter
        Dim MyCommand As SqlClient.SqlCommand
        MyDataSet = New DataSet()
        ' A DataAdapter can be paired with an already-open connection. Fill then leaves that
        ' connection open instead of closing it afterwards.
        MyDataAdapter = New SqlClient.SqlDataAdapter()
        'Creamos el comando
        MyCommand = New SqlClient.SqlCommand()
        ' The command reuses the connection opened above rather than opening one of its own.
        MyCommand.Connection = MyConnection
        MyCommand.CommandText = sqlst
        ' Numero is wrapped in % on both sides for a contains match. Any % or _ inside Numero is
        ' not escaped and acts as a LIKE wildcard. AddWithValue infers the parameter type from the
        ' String value.
        MyCommand.Parameters.AddWithValue("@Numero", "%" & Numero & "%")
        ' Text is already the default. Setting it states that sqlst is literal SQL rather than a
        ' stored procedure name.
        MyCommand.CommandType = CommandType.Text
        ' 120 seconds, so a wide LIKE scan is given longer than the 30-second default.
        MyCommand.CommandTimeout = 120
        ' Only the select command is assigned, so this adapter can fill the table but has no
        ' commands to write changes back.
        MyDataAdapter.SelectCommand = MyCommand
        ' Worked example: Numero "7" binds as "%7%", so rows whose NUMERO is "17" or "70" come
        ' back and "18" does not. With no match, Fill still creates the named table with its
        ' columns, so the caller gets an empty table rather than Nothing.
        Try
            ' The filled table is named TBLFACTURASN. The return on the next line looks it up by that
            ' same name, so the two must match.
            MyDataAdapter.Fill(MyDataSet, "TBLFACTURASN")
            ' The return value is evaluated before the Finally runs, so the table is fully filled
            ' before the connection closes. The returned table still belongs to MyDataSet.
            Return MyDataSet.Tables("TBLFACTURASN")
        Finally
            ' Because Fill leaves an already-open connection open, this Close is what releases the
            ' connection once the query finishes or fails.
            MyConnection.Close()
        End Try
    End Function	
     
End Class
''' <summary>
''' As with the non-textile pair above, the digit is the only difference between this base,
''' _ordenesprodt1_2000, and _ordenesprodt2_2000 under TBLDETALLESORDENESPRODUCCIONTEXTIL.
''' </summary>
Public Class TBLORDENESPRODUCCIONTEXTIL
Inherits _ordenesprodt1_2000

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
''' <summary>
''' TBLPLANCREDITO and TBLPLANSEPARE below sit on _PlanCredito and _PlanSepare. Their configuration,
''' detail and installment classes earlier in the file sit on separate bases.
''' </summary>
Public Class TBLPLANCREDITO
Inherits _PlanCredito

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLPLANSEPARE
Inherits _PlanSepare

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLPROCESOSPRODUCCION
Inherits _TBLPROCESOSPRODUCCION

	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
''' <summary>
''' A concrete class is needed here because _TBLPUCCUENTAS is MustInherit and cannot be created
''' directly.
''' </summary>
Public Class TBLPUCCUENTAS
Inherits _TBLPUCCUENTAS

	''' <summary>
	''' Constructing TBLPUCCUENTAS runs the _TBLPUCCUENTAS constructor through this call before the
	''' new object is handed back.
	''' </summary>
	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLPGASTOS2
Inherits _pgastos2_2000

	''' <summary>
	''' The base name _pgastos2_2000 carries no TBL prefix, so callers reach it only through
	''' TBLPGASTOS2.
	''' </summary>
	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
Public Class TBLINICIO
Inherits _INI

	''' <summary>
	''' This constructor takes no arguments, so code creating TBLINICIO gets whatever state the _INI
	''' constructor sets up.
	''' </summary>
	Public Sub New()
     MyBase.New()
	End Sub
	
End Class
