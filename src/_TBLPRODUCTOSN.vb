Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' This typed entity sits over the TBLPRODUCTOSN table and is built on SqlClientEntity. It is
''' MustInherit, so callers use a concrete subclass. Every typed and s_ property is Overridable,
''' which lets that subclass step into reads and writes. Rows are loaded by LoadAll and
''' LoadByPrimaryKey, or by the dynamic query built through Where and Aggregate. Saves go
''' through the Insert, Update and Delete procedures named in the command builders at the end.
''' </summary>
Public MustInherit Class _TBLPRODUCTOSN
    Inherits SqlClientEntity

    ''' <summary>
    ''' A subclass constructor reaches this one through its MyBase.New call, implicit or explicit,
    ''' so both names are set before any load method, query property or command builder can be used
    ''' on the new instance. A subclass that later assigns a different QuerySource would move the
    ''' dynamic query built through Where and Aggregate to that source. The stored procedure names
    ''' built in LoadAll, LoadByPrimaryKey and the three command builders would stay tied to
    ''' TBLPRODUCTOSN.
    ''' </summary>
    Public Sub New()
        ' QuerySource and MappingName are both set to the table name. Filters and aggregates
        ' built through Where and Aggregate therefore address the same table that the
        ' procedures write.
        Me.QuerySource = "TBLPRODUCTOSN"
        Me.MappingName = "TBLPRODUCTOSN"
    End Sub

    ''' <summary>
    ''' This override adds nothing beyond the base call. A subclass that overrides it again
    ''' should still call MyBase.AddNew so the base new-row handling runs.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

    Public Overrides Sub FlushData()
        ' The cached Where and Aggregate clause objects are dropped before the base flush. The
        ' next access to Where or Aggregate then builds new ones whose per-column caches are
        ' empty. Without this, a column property would hand back a parameter object left over
        ' from the previous query.
        Me._whereClause = Nothing
        ' Only the cached clause references are dropped here. A caller that still holds the old
        ' WhereClause or AggregateClause keeps a working object, because each clause stores this
        ' entity and reaches the query through it. Conditions added through such an old object
        ' still go into this entity's query, while the Where and Aggregate properties now return
        ' new clauses whose caches start empty.
        Me._aggregateClause = Nothing
        ' The base flush runs after both fields are cleared, so when this method returns, the
        ' clause caches and the base state have been reset together. A subclass that overrides
        ' FlushData again has to call MyBase.FlushData, which reaches this override. Otherwise the
        ' two clause fields here are not cleared, and the old clauses with their cached conditions
        ' keep being handed out.
        MyBase.FlushData()
    End Sub

    ''' <summary>
    ''' This loads every row through the LoadAll procedure. The procedure takes no parameters,
    ''' so params stays Nothing rather than an empty dictionary. The Boolean result comes
    ''' straight from LoadFromSql.
    ''' </summary>
    Public Function LoadAll() As Boolean
        Dim params As ListDictionary = Nothing
        ' The procedure name is the SchemaStoredProcedure prefix joined directly to the fixed
        ' name, then wrapped in square brackets. All five procedure names in this class are
        ' built this way. A change to the prefix format has to hold for every one of them.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLPRODUCTOSNLoadAll]", params, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' REFERENCIA is the key column. The value is sent as VarChar(20), so a longer string is
    ''' cut to 20 characters before the procedure compares it. Whether a row was found is
    ''' reported through LoadFromSql's Boolean result.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal REFERENCIA As String) As Boolean
        ' ListDictionary stores its pairs in a small linked list and keeps them in the order
        ' added, which suits the single pair placed here. Its keys are SqlParameter objects rather
        ' than strings. Every call to Parameters creates a new instance, so even two entries for
        ' the same column would be two distinct key objects.
        Dim params As ListDictionary = New ListDictionary
        ' Each dictionary entry pairs a parameter definition, as the key, with the value to
        ' send. A fresh SqlParameter is made here because Parameters never hands out a shared
        ' instance.
        params.Add(Parameters.REFERENCIA, REFERENCIA)
        ' The REFERENCIA argument goes into the dictionary as given, with no trimming and no
        ' length check in this method. LoadByPrimaryKey("  X") therefore sends the two leading
        ' spaces as well, and whether that matches a stored "X" is decided by the procedure's
        ' comparison, not by this code. The procedure name differs from the LoadAll one only in
        ' its fixed suffix.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLPRODUCTOSNLoadByPrimaryKey]", params, CommandType.StoredProcedure)
    End Function

#Region "Stored Procedure Params"

    ''' <summary>
    ''' This class has one factory property per column. Each getter returns a new SqlParameter
    ''' on every call and never a shared instance. That matters because a SqlParameter can
    ''' belong to only one parameter collection; adding the same instance to a second command
    ''' throws. Names carry the @ prefix and must match the stored procedure parameter names
    ''' exactly. The type and size set here decide what is sent. VarChar values longer than the
    ''' size are cut to it. Decimal parameters leave precision and scale unset, so those follow
    ''' each value.
    ''' </summary>
    Protected Class Parameters

        ''' <summary>
        ''' This is the key column. Width 20 is shared with REFERENCIAPROVEEDOR, CCOSTOS,
        ''' REFERENCIABASE, CODIGOBARRAS, SKU and LINEA. If the table column is widened, this
        ''' size has to change with it, or longer values keep being cut.
        ''' </summary>
        Public Shared ReadOnly Property REFERENCIA As SqlParameter
            Get
                ' This definition is used in five places in the class: LoadByPrimaryKey,
                ' GetDeleteCommand, CreateParameters, and the REFERENCIA tear-offs of WhereClause
                ' and AggregateClause. Each of them calls this getter separately and so gets its
                ' own SqlParameter. Changing the width here changes the key parameter for all five
                ' at once.
                Return New SqlParameter("@REFERENCIA", SqlDbType.VarChar, 20)
            End Get
        End Property

        ''' <summary>
        ''' At width 70, this is the widest of the short text parameters. A longer name is cut
        ''' to 70 characters on save.
        ''' </summary>
        Public Shared ReadOnly Property NOMBRE As SqlParameter
            Get
                ' SqlDbType.VarChar is a non-Unicode type. Text in NOMBRE, and in every other
                ' VarChar parameter in this class, is therefore converted to the code page of the
                ' database collation when sent, and characters that code page lacks do not reach
                ' the table unchanged. NOMBRE is used by CreateParameters and by both tear-off
                ' classes, never by the load or delete calls.
                Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 70)
            End Get
        End Property

        ''' <summary>
        ''' Int with size 0: the size is ignored for fixed-length types, so the zero has no
        ''' effect. Values are 32-bit, matching the Integer typed property.
        ''' </summary>
        Public Shared ReadOnly Property TIPO As SqlParameter
            Get
                ' TIPO is one of four Int parameters, together with ENSAMBLADO, TIPOCOSTEO and
                ' PONDERADO. Each matches an Integer typed property. Any value those setters
                ' accept therefore lies between -2147483648 and 2147483647 and fits the parameter
                ' without narrowing.
                Return New SqlParameter("@TIPO", SqlDbType.Int, 0)
            End Get
        End Property

        ''' <summary>
        ''' Width 6, the same as GRUPO and DEPARTAMENTO.
        ''' </summary>
        Public Shared ReadOnly Property SUBGRUPO As SqlParameter
            Get
                ' As a worked case, a SUBGRUPO of "ABCDEFGH", eight characters, is accepted by
                ' both setters but goes out through this parameter as "ABCDEF", because the width
                ' is 6. If the procedure stores what it receives, a later reload shows the shorter
                ' value rather than the one that was set.
                Return New SqlParameter("@SUBGRUPO", SqlDbType.VarChar, 6)
            End Get
        End Property

        ''' <summary>
        ''' Width 10, the same as UBICACION.
        ''' </summary>
        Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
            Get
                ' UNIDADMEDIDA and UBICACION are the two width-10 parameters. A value of exactly
                ' ten characters goes out whole. An eleventh character, and anything after it, is
                ' not sent.
                Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.VarChar, 10)
            End Get
        End Property

        ''' <summary>
        ''' Width 20 matches REFERENCIA, so a key value copied into this column fits.
        ''' REFERENCIAPROVEEDOR appears only in CreateParameters and in the two tear-off classes.
        ''' The delete command carries REFERENCIA alone, so this value plays no part in a delete.
        ''' </summary>
        Public Shared ReadOnly Property REFERENCIAPROVEEDOR As SqlParameter
            Get
                Return New SqlParameter("@REFERENCIAPROVEEDOR", SqlDbType.VarChar, 20)
            End Get
        End Property

        ''' <summary>
        ''' Decimal with size 0 and no precision or scale. SqlClient derives those from each
        ''' value sent.
        ''' </summary>
        Public Shared ReadOnly Property STOCKMAXIMO As SqlParameter
            Get
                Return New SqlParameter("@STOCKMAXIMO", SqlDbType.Decimal, 0)
            End Get
        End Property

        ''' <summary>
        ''' This has the same Decimal shape as STOCKMAXIMO. No code in this class relates the
        ''' two stock values to each other.
        ''' </summary>
        Public Shared ReadOnly Property STOCKMINIMO As SqlParameter
            Get
                Return New SqlParameter("@STOCKMINIMO", SqlDbType.Decimal, 0)
            End Get
        End Property

        ''' <summary>
        ''' This is a Decimal like the three PRECIOVENTA parameters. No ordering between the
        ''' base price and the sale prices is enforced here.
        ''' </summary>
        Public Shared ReadOnly Property PRECIOBASE As SqlParameter
            Get
                Return New SqlParameter("@PRECIOBASE", SqlDbType.Decimal, 0)
            End Get
        End Property

        ''' <summary>
        ''' PRECIOVENTA1 to PRECIOVENTA3 are three independent Decimal parameters with the same
        ''' shape. Each is saved as given.
        ''' </summary>
        Public Shared ReadOnly Property PRECIOVENTA1 As SqlParameter
            Get
                Return New SqlParameter("@PRECIOVENTA1", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property PRECIOVENTA2 As SqlParameter
            Get
                ' With precision and scale left at zero, the value itself supplies them when the
                ' command runs. A .NET Decimal written as 12.50 keeps its two decimal places and
                ' goes out with scale 2, while 12.5 goes out with scale 1. The procedure's own
                ' parameter declaration then decides what is kept.
                Return New SqlParameter("@PRECIOVENTA2", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property PRECIOVENTA3 As SqlParameter
            Get
                ' PRECIOVENTA3 closes a group of three. The typed property, the s_ property, both
                ' tear-off classes, both cached clause classes, both name tables and
                ' CreateParameters each refer to all three separately. Adding a fourth therefore
                ' means touching every one of those places.
                Return New SqlParameter("@PRECIOVENTA3", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property UBICACION As SqlParameter
            Get
                ' UBICACION shares width 10 with UNIDADMEDIDA. Each getter builds its parameter
                ' from its own literal size, so widening one of them does not widen the other.
                Return New SqlParameter("@UBICACION", SqlDbType.VarChar, 10)
            End Get
        End Property

        ''' <summary>
        ''' NUEVOPBV is a Decimal with the same unset precision and scale as the other Decimal
        ''' parameters.
        ''' </summary>
        Public Shared ReadOnly Property NUEVOPBV As SqlParameter
            Get
                Return New SqlParameter("@NUEVOPBV", SqlDbType.Decimal, 0)
            End Get
        End Property

        ''' <summary>
        ''' This is SqlDbType.DateTime, not DateTime2. A value outside SQL Server's datetime
        ''' range makes the command fail when it runs. DateTime.MinValue, the default of an
        ''' unset DateTime, is one such value.
        ''' </summary>
        Public Shared ReadOnly Property FECHAPBV As SqlParameter
            Get
                ' SqlDbType.DateTime stores time in steps of about three milliseconds, so a
                ' DateTime with finer ticks is rounded when sent. A value saved as 10:00:00.001
                ' comes back after a reload as 10:00:00.000. This matters to any code that
                ' compares FECHAPBV before and after a save.
                Return New SqlParameter("@FECHAPBV", SqlDbType.DateTime, 0)
            End Get
        End Property

        ''' <summary>
        ''' Width 6, matching SUBGRUPO and DEPARTAMENTO.
        ''' </summary>
        Public Shared ReadOnly Property GRUPO As SqlParameter
            Get
                Return New SqlParameter("@GRUPO", SqlDbType.VarChar, 6)
            End Get
        End Property

        Public Shared ReadOnly Property DEPARTAMENTO As SqlParameter
            Get
                ' DEPARTAMENTO, GRUPO and SUBGRUPO are the three width-6 parameters. A
                ' six-character code goes out whole. A seventh character is not sent when the
                ' command runs.
                Return New SqlParameter("@DEPARTAMENTO", SqlDbType.VarChar, 6)
            End Get
        End Property

        Public Shared ReadOnly Property CCOSTOS As SqlParameter
            Get
                ' CCOSTOS is one of seven width-20 parameters, along with REFERENCIA,
                ' REFERENCIAPROVEEDOR, REFERENCIABASE, CODIGOBARRAS, SKU and LINEA. Each of them
                ' has its own literal 20, so a change to one width has to be made separately for
                ' each column that needs it.
                Return New SqlParameter("@CCOSTOS", SqlDbType.VarChar, 20)
            End Get
        End Property

        ''' <summary>
        ''' Width 20, the same as the REFERENCIA key. A value copied from a REFERENCIA therefore
        ''' fits without being cut.
        ''' </summary>
        Public Shared ReadOnly Property REFERENCIABASE As SqlParameter
            Get
                Return New SqlParameter("@REFERENCIABASE", SqlDbType.VarChar, 20)
            End Get
        End Property

        ''' <summary>
        ''' EQUIVALENCIABASE is a Decimal, so it can carry a fractional value. The same holds
        ''' for FACTOR.
        ''' </summary>
        Public Shared ReadOnly Property EQUIVALENCIABASE As SqlParameter
            Get
                Return New SqlParameter("@EQUIVALENCIABASE", SqlDbType.Decimal, 0)
            End Get
        End Property

        ''' <summary>
        ''' Width 30, the only text parameter of that size.
        ''' </summary>
        Public Shared ReadOnly Property NORMAIFI As SqlParameter
            Get
                Return New SqlParameter("@NORMAIFI", SqlDbType.VarChar, 30)
            End Get
        End Property

        Public Shared ReadOnly Property CODIGOBARRAS As SqlParameter
            Get
                ' Nothing in the CODIGOBARRAS or s_CODIGOBARRAS setter checks length. A code
                ' longer than 20 characters is accepted in the row, and the cut to 20 happens only
                ' here, when the parameter is sent by insert or update.
                Return New SqlParameter("@CODIGOBARRAS", SqlDbType.VarChar, 20)
            End Get
        End Property

        ''' <summary>
        ''' Width 3, the narrowest text parameter, shared only with COLOR. A fourth character is
        ''' dropped on save.
        ''' </summary>
        Public Shared ReadOnly Property BODEGA As SqlParameter
            Get
                Return New SqlParameter("@BODEGA", SqlDbType.VarChar, 3)
            End Get
        End Property

        ''' <summary>
        ''' ENSAMBLADO, TIPOCOSTEO and PONDERADO are plain Int parameters. Their meaning is left
        ''' to the table and the procedures.
        ''' </summary>
        Public Shared ReadOnly Property ENSAMBLADO As SqlParameter
            Get
                Return New SqlParameter("@ENSAMBLADO", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property TIPOCOSTEO As SqlParameter
            Get
                ' TIPOCOSTEO is a plain Int like TIPO. Setting it to 0 through the typed property
                ' stores the number 0. Only SetColumnNull, or an empty s_TIPOCOSTEO, clears the
                ' column.
                Return New SqlParameter("@TIPOCOSTEO", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property FACTOR As SqlParameter
            Get
                ' FACTOR is one of nine Decimal parameters, together with STOCKMAXIMO,
                ' STOCKMINIMO, PRECIOBASE, the three PRECIOVENTA parameters, NUEVOPBV and
                ' EQUIVALENCIABASE. None of the nine sets precision or scale, so all of them take
                ' those from each value at the moment it is sent.
                Return New SqlParameter("@FACTOR", SqlDbType.Decimal, 0)
            End Get
        End Property

        ''' <summary>
        ''' Width 3, like BODEGA.
        ''' </summary>
        Public Shared ReadOnly Property COLOR As SqlParameter
            Get
                Return New SqlParameter("@COLOR", SqlDbType.VarChar, 3)
            End Get
        End Property

        Public Shared ReadOnly Property SKU As SqlParameter
            Get
                Return New SqlParameter("@SKU", SqlDbType.VarChar, 20)
            End Get
        End Property

        ''' <summary>
        ''' COLECCION through OBSERVACIONES all use size 4000. An explicit size of 4000 caps
        ''' what is sent at 4000 characters, whatever the column itself allows.
        ''' </summary>
        Public Shared ReadOnly Property COLECCION As SqlParameter
            Get
                Return New SqlParameter("@COLECCION", SqlDbType.VarChar, 4000)
            End Get
        End Property

        Public Shared ReadOnly Property TALLAS As SqlParameter
            Get
                ' As a worked case, a TALLAS value of 4500 characters in the row goes out as its
                ' first 4000. The remaining 500 are not sent, and this code raises no error about
                ' it.
                Return New SqlParameter("@TALLAS", SqlDbType.VarChar, 4000)
            End Get
        End Property

        Public Shared ReadOnly Property ESTAMPADO As SqlParameter
            Get
                ' ESTAMPADO, FORNITURA, BORDADO and HILO follow the same width-4000 pattern and
                ' differ only in name. A new long text column would need the same block with its
                ' own name, plus its entries in every other per-column list of the class.
                Return New SqlParameter("@ESTAMPADO", SqlDbType.VarChar, 4000)
            End Get
        End Property

        Public Shared ReadOnly Property FORNITURA As SqlParameter
            Get
                Return New SqlParameter("@FORNITURA", SqlDbType.VarChar, 4000)
            End Get
        End Property

        Public Shared ReadOnly Property BORDADO As SqlParameter
            Get
                Return New SqlParameter("@BORDADO", SqlDbType.VarChar, 4000)
            End Get
        End Property

        Public Shared ReadOnly Property HILO As SqlParameter
            Get
                Return New SqlParameter("@HILO", SqlDbType.VarChar, 4000)
            End Get
        End Property

        Public Shared ReadOnly Property FOTO As SqlParameter
            Get
                ' FOTO is declared as VarChar text like the other width-4000 parameters. Both the
                ' typed property and s_FOTO handle it as a String, so whatever text it holds
                ' reaches the procedure through this VarChar definition.
                Return New SqlParameter("@FOTO", SqlDbType.VarChar, 4000)
            End Get
        End Property

        Public Shared ReadOnly Property DIBUJOPLANO As SqlParameter
            Get
                Return New SqlParameter("@DIBUJOPLANO", SqlDbType.VarChar, 4000)
            End Get
        End Property

        Public Shared ReadOnly Property OBSERVACIONES As SqlParameter
            Get
                ' OBSERVACIONES is the last of the nine width-4000 parameters: COLECCION, TALLAS,
                ' ESTAMPADO, FORNITURA, BORDADO, HILO, FOTO, DIBUJOPLANO and OBSERVACIONES. All
                ' nine are built the same way, and each has its own literal 4000.
                Return New SqlParameter("@OBSERVACIONES", SqlDbType.VarChar, 4000)
            End Get
        End Property

        ''' <summary>
        ''' LINEA goes back to width 20, unlike the 4000-character parameters just before it.
        ''' </summary>
        Public Shared ReadOnly Property LINEA As SqlParameter
            Get
                Return New SqlParameter("@LINEA", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property PONDERADO As SqlParameter
            Get
                ' PONDERADO is the last getter in Parameters and also the last parameter added in
                ' CreateParameters. The order of the getters here has no effect, because each one
                ' is reached by its name.
                Return New SqlParameter("@PONDERADO", SqlDbType.Int, 0)
            End Get
        End Property

    End Class
#End Region

#Region "Parameter TearOff's"
    ''' <summary>
    ''' These are the database column names. They serve as DataTable column keys for every typed
    ''' getter and setter, as SourceColumn in the commands, and as the column for each
    ''' WhereParameter and AggregateParameter. Each constant must equal the real column name
    ''' exactly. A mismatch shows up only at run time.
    ''' </summary>
    Public Class ColumnNames

        ''' <summary>
        ''' The values are the same strings as in PropertyNames. The two classes are kept apart
        ''' so a column can differ from its property name, as long as both mapping tables are
        ''' updated together.
        ''' </summary>
        Public Const REFERENCIA As String = "REFERENCIA"
        ''' <summary>
        ''' Public Const values are copied into the code that uses them at compile time. A change to
        ''' any of these strings takes effect in another assembly only after that assembly is
        ''' rebuilt.
        ''' </summary>
        Public Const NOMBRE As String = "NOMBRE"
        Public Const TIPO As String = "TIPO"
        Public Const SUBGRUPO As String = "SUBGRUPO"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
        Public Const REFERENCIAPROVEEDOR As String = "REFERENCIAPROVEEDOR"
        Public Const STOCKMAXIMO As String = "STOCKMAXIMO"
        Public Const STOCKMINIMO As String = "STOCKMINIMO"
        Public Const PRECIOBASE As String = "PRECIOBASE"
        Public Const PRECIOVENTA1 As String = "PRECIOVENTA1"
        Public Const PRECIOVENTA2 As String = "PRECIOVENTA2"
        Public Const PRECIOVENTA3 As String = "PRECIOVENTA3"
        Public Const UBICACION As String = "UBICACION"
        Public Const NUEVOPBV As String = "NUEVOPBV"
        Public Const FECHAPBV As String = "FECHAPBV"
        Public Const GRUPO As String = "GRUPO"
        Public Const DEPARTAMENTO As String = "DEPARTAMENTO"
        Public Const CCOSTOS As String = "CCOSTOS"
        Public Const REFERENCIABASE As String = "REFERENCIABASE"
        Public Const EQUIVALENCIABASE As String = "EQUIVALENCIABASE"
        Public Const NORMAIFI As String = "NORMAIFI"
        Public Const CODIGOBARRAS As String = "CODIGOBARRAS"
        Public Const BODEGA As String = "BODEGA"
        Public Const ENSAMBLADO As String = "ENSAMBLADO"
        Public Const TIPOCOSTEO As String = "TIPOCOSTEO"
        Public Const FACTOR As String = "FACTOR"
        Public Const COLOR As String = "COLOR"
        Public Const SKU As String = "SKU"
        Public Const COLECCION As String = "COLECCION"
        Public Const TALLAS As String = "TALLAS"
        Public Const ESTAMPADO As String = "ESTAMPADO"
        Public Const FORNITURA As String = "FORNITURA"
        Public Const BORDADO As String = "BORDADO"
        Public Const HILO As String = "HILO"
        Public Const FOTO As String = "FOTO"
        Public Const DIBUJOPLANO As String = "DIBUJOPLANO"
        Public Const OBSERVACIONES As String = "OBSERVACIONES"
        Public Const LINEA As String = "LINEA"
        Public Const PONDERADO As String = "PONDERADO"

        ''' <summary>
        ''' This method maps a column name to its property name through a Hashtable. The table
        ''' is filled on the first call and kept for the life of the process. Lookup is
        ''' case-sensitive. An unknown name yields Nothing rather than an exception, because the
        ''' Hashtable indexer returns Nothing for a missing key. For example,
        ''' ToPropertyName("SKU") gives "SKU", while ToPropertyName("sku") gives Nothing.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            ' The Nothing check makes the table fill run only on the first call. Later calls
            ' only read it.
            If ht Is Nothing Then

                ht = New Hashtable

                ' Keys are ColumnNames constants and values are PropertyNames constants. A
                ' column added to the table needs a line here as well as in
                ' PropertyNames.ToColumnName. Without it, the lookup returns Nothing for that
                ' column.
                ht(REFERENCIA) = _TBLPRODUCTOSN.PropertyNames.REFERENCIA
                ' The indexer assignment adds a new key or replaces an existing one. A repeated
                ' key here would therefore overwrite the earlier entry without any error, whereas
                ' Hashtable.Add would throw on the duplicate.
                ht(NOMBRE) = _TBLPRODUCTOSN.PropertyNames.NOMBRE
                ht(TIPO) = _TBLPRODUCTOSN.PropertyNames.TIPO
                ht(SUBGRUPO) = _TBLPRODUCTOSN.PropertyNames.SUBGRUPO
                ht(UNIDADMEDIDA) = _TBLPRODUCTOSN.PropertyNames.UNIDADMEDIDA
                ht(REFERENCIAPROVEEDOR) = _TBLPRODUCTOSN.PropertyNames.REFERENCIAPROVEEDOR
                ht(STOCKMAXIMO) = _TBLPRODUCTOSN.PropertyNames.STOCKMAXIMO
                ht(STOCKMINIMO) = _TBLPRODUCTOSN.PropertyNames.STOCKMINIMO
                ht(PRECIOBASE) = _TBLPRODUCTOSN.PropertyNames.PRECIOBASE
                ht(PRECIOVENTA1) = _TBLPRODUCTOSN.PropertyNames.PRECIOVENTA1
                ht(PRECIOVENTA2) = _TBLPRODUCTOSN.PropertyNames.PRECIOVENTA2
                ht(PRECIOVENTA3) = _TBLPRODUCTOSN.PropertyNames.PRECIOVENTA3
                ht(UBICACION) = _TBLPRODUCTOSN.PropertyNames.UBICACION
                ht(NUEVOPBV) = _TBLPRODUCTOSN.PropertyNames.NUEVOPBV
                ht(FECHAPBV) = _TBLPRODUCTOSN.PropertyNames.FECHAPBV
                ht(GRUPO) = _TBLPRODUCTOSN.PropertyNames.GRUPO
                ht(DEPARTAMENTO) = _TBLPRODUCTOSN.PropertyNames.DEPARTAMENTO
                ht(CCOSTOS) = _TBLPRODUCTOSN.PropertyNames.CCOSTOS
                ht(REFERENCIABASE) = _TBLPRODUCTOSN.PropertyNames.REFERENCIABASE
                ht(EQUIVALENCIABASE) = _TBLPRODUCTOSN.PropertyNames.EQUIVALENCIABASE
                ht(NORMAIFI) = _TBLPRODUCTOSN.PropertyNames.NORMAIFI
                ht(CODIGOBARRAS) = _TBLPRODUCTOSN.PropertyNames.CODIGOBARRAS
                ht(BODEGA) = _TBLPRODUCTOSN.PropertyNames.BODEGA
                ht(ENSAMBLADO) = _TBLPRODUCTOSN.PropertyNames.ENSAMBLADO
                ht(TIPOCOSTEO) = _TBLPRODUCTOSN.PropertyNames.TIPOCOSTEO
                ht(FACTOR) = _TBLPRODUCTOSN.PropertyNames.FACTOR
                ht(COLOR) = _TBLPRODUCTOSN.PropertyNames.COLOR
                ht(SKU) = _TBLPRODUCTOSN.PropertyNames.SKU
                ht(COLECCION) = _TBLPRODUCTOSN.PropertyNames.COLECCION
                ht(TALLAS) = _TBLPRODUCTOSN.PropertyNames.TALLAS
                ht(ESTAMPADO) = _TBLPRODUCTOSN.PropertyNames.ESTAMPADO
                ht(FORNITURA) = _TBLPRODUCTOSN.PropertyNames.FORNITURA
                ht(BORDADO) = _TBLPRODUCTOSN.PropertyNames.BORDADO
                ht(HILO) = _TBLPRODUCTOSN.PropertyNames.HILO
                ht(FOTO) = _TBLPRODUCTOSN.PropertyNames.FOTO
                ht(DIBUJOPLANO) = _TBLPRODUCTOSN.PropertyNames.DIBUJOPLANO
                ht(OBSERVACIONES) = _TBLPRODUCTOSN.PropertyNames.OBSERVACIONES
                ht(LINEA) = _TBLPRODUCTOSN.PropertyNames.LINEA
                ' PONDERADO is the last of the 39 entries. After this line the table is complete.
                ' The field is assigned only inside this If, so later calls only read the table
                ' and never write it again.
                ht(PONDERADO) = _TBLPRODUCTOSN.PropertyNames.PONDERADO

            End If

            ' CType on Nothing gives Nothing. A caller that passes a name not listed above
            ' gets Nothing back and has to handle it itself.
            Return CType(ht(columnName), String)

        End Function

        ''' <summary>
        ''' This field is Shared, so one table serves every instance of every subclass.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing

    End Class

    ''' <summary>
    ''' These are the names of the typed properties. ToColumnName maps them back to columns, so
    ''' the two classes must list the same 39 pairs in opposite directions.
    ''' </summary>
    Public Class PropertyNames

        ''' <summary>
        ''' Each value equals the ColumnNames constant of the same name; both NOMBRE constants, for
        ''' example, are "NOMBRE". Only the two lookup tables tie the classes together, and the
        ''' compiler does not check that they stay in step.
        ''' </summary>
        Public Const REFERENCIA As String = "REFERENCIA"
        Public Const NOMBRE As String = "NOMBRE"
        Public Const TIPO As String = "TIPO"
        Public Const SUBGRUPO As String = "SUBGRUPO"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
        Public Const REFERENCIAPROVEEDOR As String = "REFERENCIAPROVEEDOR"
        Public Const STOCKMAXIMO As String = "STOCKMAXIMO"
        Public Const STOCKMINIMO As String = "STOCKMINIMO"
        Public Const PRECIOBASE As String = "PRECIOBASE"
        Public Const PRECIOVENTA1 As String = "PRECIOVENTA1"
        Public Const PRECIOVENTA2 As String = "PRECIOVENTA2"
        Public Const PRECIOVENTA3 As String = "PRECIOVENTA3"
        Public Const UBICACION As String = "UBICACION"
        Public Const NUEVOPBV As String = "NUEVOPBV"
        Public Const FECHAPBV As String = "FECHAPBV"
        Public Const GRUPO As String = "GRUPO"
        Public Const DEPARTAMENTO As String = "DEPARTAMENTO"
        Public Const CCOSTOS As String = "CCOSTOS"
        Public Const REFERENCIABASE As String = "REFERENCIABASE"
        Public Const EQUIVALENCIABASE As String = "EQUIVALENCIABASE"
        Public Const NORMAIFI As String = "NORMAIFI"
        Public Const CODIGOBARRAS As String = "CODIGOBARRAS"
        Public Const BODEGA As String = "BODEGA"
        Public Const ENSAMBLADO As String = "ENSAMBLADO"
        Public Const TIPOCOSTEO As String = "TIPOCOSTEO"
        Public Const FACTOR As String = "FACTOR"
        Public Const COLOR As String = "COLOR"
        Public Const SKU As String = "SKU"
        Public Const COLECCION As String = "COLECCION"
        Public Const TALLAS As String = "TALLAS"
        Public Const ESTAMPADO As String = "ESTAMPADO"
        Public Const FORNITURA As String = "FORNITURA"
        Public Const BORDADO As String = "BORDADO"
        Public Const HILO As String = "HILO"
        Public Const FOTO As String = "FOTO"
        Public Const DIBUJOPLANO As String = "DIBUJOPLANO"
        Public Const OBSERVACIONES As String = "OBSERVACIONES"
        Public Const LINEA As String = "LINEA"
        Public Const PONDERADO As String = "PONDERADO"

        ''' <summary>
        ''' This is the inverse of ColumnNames.ToPropertyName and follows the same rules. The
        ''' table is built once, lookup is case-sensitive, and an unknown name gives Nothing.
        ''' For example, ToColumnName("FECHAPBV") gives "FECHAPBV".
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            ' Inside this nested class the unqualified name ht binds to this class's own Shared
            ' field, not to the one in ColumnNames. Each table is therefore built by its own
            ' lookup function and by nothing else.
            If ht Is Nothing Then

                ht = New Hashtable

                ' Each line here must mirror one in ColumnNames.ToPropertyName with key and
                ' value swapped. Otherwise a round trip from column to property and back loses
                ' the name.
                ht(REFERENCIA) = _TBLPRODUCTOSN.ColumnNames.REFERENCIA
                ' Because every key string equals its value string, each entry maps a name to
                ' itself; "NOMBRE" gives "NOMBRE". The table then works as a list of accepted
                ' names, in which any string outside the 39 yields Nothing.
                ht(NOMBRE) = _TBLPRODUCTOSN.ColumnNames.NOMBRE
                ht(TIPO) = _TBLPRODUCTOSN.ColumnNames.TIPO
                ht(SUBGRUPO) = _TBLPRODUCTOSN.ColumnNames.SUBGRUPO
                ht(UNIDADMEDIDA) = _TBLPRODUCTOSN.ColumnNames.UNIDADMEDIDA
                ht(REFERENCIAPROVEEDOR) = _TBLPRODUCTOSN.ColumnNames.REFERENCIAPROVEEDOR
                ht(STOCKMAXIMO) = _TBLPRODUCTOSN.ColumnNames.STOCKMAXIMO
                ht(STOCKMINIMO) = _TBLPRODUCTOSN.ColumnNames.STOCKMINIMO
                ht(PRECIOBASE) = _TBLPRODUCTOSN.ColumnNames.PRECIOBASE
                ht(PRECIOVENTA1) = _TBLPRODUCTOSN.ColumnNames.PRECIOVENTA1
                ht(PRECIOVENTA2) = _TBLPRODUCTOSN.ColumnNames.PRECIOVENTA2
                ht(PRECIOVENTA3) = _TBLPRODUCTOSN.ColumnNames.PRECIOVENTA3
                ht(UBICACION) = _TBLPRODUCTOSN.ColumnNames.UBICACION
                ht(NUEVOPBV) = _TBLPRODUCTOSN.ColumnNames.NUEVOPBV
                ht(FECHAPBV) = _TBLPRODUCTOSN.ColumnNames.FECHAPBV
                ht(GRUPO) = _TBLPRODUCTOSN.ColumnNames.GRUPO
                ht(DEPARTAMENTO) = _TBLPRODUCTOSN.ColumnNames.DEPARTAMENTO
                ht(CCOSTOS) = _TBLPRODUCTOSN.ColumnNames.CCOSTOS
                ht(REFERENCIABASE) = _TBLPRODUCTOSN.ColumnNames.REFERENCIABASE
                ht(EQUIVALENCIABASE) = _TBLPRODUCTOSN.ColumnNames.EQUIVALENCIABASE
                ht(NORMAIFI) = _TBLPRODUCTOSN.ColumnNames.NORMAIFI
                ht(CODIGOBARRAS) = _TBLPRODUCTOSN.ColumnNames.CODIGOBARRAS
                ht(BODEGA) = _TBLPRODUCTOSN.ColumnNames.BODEGA
                ht(ENSAMBLADO) = _TBLPRODUCTOSN.ColumnNames.ENSAMBLADO
                ht(TIPOCOSTEO) = _TBLPRODUCTOSN.ColumnNames.TIPOCOSTEO
                ht(FACTOR) = _TBLPRODUCTOSN.ColumnNames.FACTOR
                ht(COLOR) = _TBLPRODUCTOSN.ColumnNames.COLOR
                ht(SKU) = _TBLPRODUCTOSN.ColumnNames.SKU
                ht(COLECCION) = _TBLPRODUCTOSN.ColumnNames.COLECCION
                ht(TALLAS) = _TBLPRODUCTOSN.ColumnNames.TALLAS
                ht(ESTAMPADO) = _TBLPRODUCTOSN.ColumnNames.ESTAMPADO
                ht(FORNITURA) = _TBLPRODUCTOSN.ColumnNames.FORNITURA
                ht(BORDADO) = _TBLPRODUCTOSN.ColumnNames.BORDADO
                ht(HILO) = _TBLPRODUCTOSN.ColumnNames.HILO
                ht(FOTO) = _TBLPRODUCTOSN.ColumnNames.FOTO
                ht(DIBUJOPLANO) = _TBLPRODUCTOSN.ColumnNames.DIBUJOPLANO
                ht(OBSERVACIONES) = _TBLPRODUCTOSN.ColumnNames.OBSERVACIONES
                ht(LINEA) = _TBLPRODUCTOSN.ColumnNames.LINEA
                ' PONDERADO completes the 39 entries. A call with any other string gets Nothing,
                ' and that includes the s_ names such as "s_TIPO", because those are not keys in
                ' this table.
                ht(PONDERADO) = _TBLPRODUCTOSN.ColumnNames.PONDERADO

            End If

            ' The result comes from this class's table only. ColumnNames.ToPropertyName is never
            ' called from here, so either table can be built while the other is still Nothing.
            Return CType(ht(propertyName), String)

        End Function

        ''' <summary>
        ''' This is a separate Shared table from the one in ColumnNames. Each direction is
        ''' filled the first time that direction is used.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing

    End Class

    ''' <summary>
    ''' These are the names of the s_ properties, which read and write each column as text. Each
    ''' value is the property name with the s_ prefix, so renaming an s_ property means changing
    ''' its constant here as well. Unlike the other two name classes, this one has no lookup
    ''' function.
    ''' </summary>
    Public Class StringPropertyNames

        ''' <summary>
        ''' These constants hold property names, not column names: StringPropertyNames.TIPO is
        ''' "s_TIPO", the name of the text property for the TIPO column. Neither ToPropertyName nor
        ''' ToColumnName has these values as keys, so passing one of them to either lookup returns
        ''' Nothing.
        ''' </summary>
        Public Const REFERENCIA As String = "s_REFERENCIA"
        Public Const NOMBRE As String = "s_NOMBRE"
        Public Const TIPO As String = "s_TIPO"
        Public Const SUBGRUPO As String = "s_SUBGRUPO"
        Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"
        Public Const REFERENCIAPROVEEDOR As String = "s_REFERENCIAPROVEEDOR"
        Public Const STOCKMAXIMO As String = "s_STOCKMAXIMO"
        Public Const STOCKMINIMO As String = "s_STOCKMINIMO"
        Public Const PRECIOBASE As String = "s_PRECIOBASE"
        Public Const PRECIOVENTA1 As String = "s_PRECIOVENTA1"
        Public Const PRECIOVENTA2 As String = "s_PRECIOVENTA2"
        Public Const PRECIOVENTA3 As String = "s_PRECIOVENTA3"
        Public Const UBICACION As String = "s_UBICACION"
        Public Const NUEVOPBV As String = "s_NUEVOPBV"
        Public Const FECHAPBV As String = "s_FECHAPBV"
        Public Const GRUPO As String = "s_GRUPO"
        Public Const DEPARTAMENTO As String = "s_DEPARTAMENTO"
        Public Const CCOSTOS As String = "s_CCOSTOS"
        Public Const REFERENCIABASE As String = "s_REFERENCIABASE"
        Public Const EQUIVALENCIABASE As String = "s_EQUIVALENCIABASE"
        Public Const NORMAIFI As String = "s_NORMAIFI"
        Public Const CODIGOBARRAS As String = "s_CODIGOBARRAS"
        Public Const BODEGA As String = "s_BODEGA"
        Public Const ENSAMBLADO As String = "s_ENSAMBLADO"
        Public Const TIPOCOSTEO As String = "s_TIPOCOSTEO"
        Public Const FACTOR As String = "s_FACTOR"
        Public Const COLOR As String = "s_COLOR"
        Public Const SKU As String = "s_SKU"
        Public Const COLECCION As String = "s_COLECCION"
        Public Const TALLAS As String = "s_TALLAS"
        Public Const ESTAMPADO As String = "s_ESTAMPADO"
        Public Const FORNITURA As String = "s_FORNITURA"
        Public Const BORDADO As String = "s_BORDADO"
        Public Const HILO As String = "s_HILO"
        Public Const FOTO As String = "s_FOTO"
        Public Const DIBUJOPLANO As String = "s_DIBUJOPLANO"
        Public Const OBSERVACIONES As String = "s_OBSERVACIONES"
        Public Const LINEA As String = "s_LINEA"
        Public Const PONDERADO As String = "s_PONDERADO"

    End Class
#End Region

#Region "Properties"
    ''' <summary>
    ''' The typed accessors read and write the current row's column through the base Get and Set
    ''' methods, keyed by ColumnNames. Integer, Decimal and DateTime properties cannot hold
    ''' Nothing. Code that must tell a null column apart should check IsColumnNull or use the
    ''' matching s_ property.
    ''' </summary>
    Public Overridable Property REFERENCIA As String
        Get
            ' The property is Overridable, so a subclass can step into both directions. Writes
            ' through s_REFERENCIA pass through this setter, so an override sees them. Reads
            ' through s_REFERENCIA go to GetStringAsString instead and do not pass through this
            ' getter.
            Return MyBase.GetString(ColumnNames.REFERENCIA)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.REFERENCIA, Value)
        End Set
    End Property

    Public Overridable Property NOMBRE As String
        Get
            Return MyBase.GetString(ColumnNames.NOMBRE)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.NOMBRE, Value)
        End Set
    End Property

    ''' <summary>
    ''' VB's Integer is 32-bit, the same range as the Int parameter for TIPO. Any value this setter
    ''' accepts therefore fits the parameter. The s_TIPO setter relies on SetIntegerAsString to
    ''' produce such a value before it calls this setter.
    ''' </summary>
    Public Overridable Property TIPO As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.TIPO)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.TIPO, Value)
        End Set
    End Property

    Public Overridable Property SUBGRUPO As String
        Get
            Return MyBase.GetString(ColumnNames.SUBGRUPO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.SUBGRUPO, Value)
        End Set
    End Property

    Public Overridable Property UNIDADMEDIDA As String
        Get
            Return MyBase.GetString(ColumnNames.UNIDADMEDIDA)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.UNIDADMEDIDA, Value)
        End Set
    End Property

    Public Overridable Property REFERENCIAPROVEEDOR As String
        Get
            Return MyBase.GetString(ColumnNames.REFERENCIAPROVEEDOR)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.REFERENCIAPROVEEDOR, Value)
        End Set
    End Property

    Public Overridable Property STOCKMAXIMO As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.STOCKMAXIMO)
        End Get
        Set(ByVal Value As Decimal)
            ' The setter accepts any Decimal, including negative values and values with many
            ' decimal places. No rounding is done here. The value goes into the row as given and
            ' is shaped only when sent, where the procedure's parameter declaration applies.
            MyBase.SetDecimal(ColumnNames.STOCKMAXIMO, Value)
        End Set
    End Property

    Public Overridable Property STOCKMINIMO As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.STOCKMINIMO)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.STOCKMINIMO, Value)
        End Set
    End Property

    Public Overridable Property PRECIOBASE As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.PRECIOBASE)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.PRECIOBASE, Value)
        End Set
    End Property

    Public Overridable Property PRECIOVENTA1 As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.PRECIOVENTA1)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.PRECIOVENTA1, Value)
        End Set
    End Property

    Public Overridable Property PRECIOVENTA2 As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.PRECIOVENTA2)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.PRECIOVENTA2, Value)
        End Set
    End Property

    Public Overridable Property PRECIOVENTA3 As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.PRECIOVENTA3)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.PRECIOVENTA3, Value)
        End Set
    End Property

    Public Overridable Property UBICACION As String
        Get
            Return MyBase.GetString(ColumnNames.UBICACION)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.UBICACION, Value)
        End Set
    End Property

    Public Overridable Property NUEVOPBV As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.NUEVOPBV)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.NUEVOPBV, Value)
        End Set
    End Property

    ''' <summary>
    ''' Nothing in this setter checks the SQL datetime range. An out-of-range date is accepted
    ''' here and fails only when the insert or update command runs.
    ''' </summary>
    Public Overridable Property FECHAPBV As DateTime
        Get
            Return MyBase.GetDateTime(ColumnNames.FECHAPBV)
        End Get
        Set(ByVal Value As DateTime)
            MyBase.SetDateTime(ColumnNames.FECHAPBV, Value)
        End Set
    End Property

    Public Overridable Property GRUPO As String
        Get
            Return MyBase.GetString(ColumnNames.GRUPO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.GRUPO, Value)
        End Set
    End Property

    Public Overridable Property DEPARTAMENTO As String
        Get
            Return MyBase.GetString(ColumnNames.DEPARTAMENTO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.DEPARTAMENTO, Value)
        End Set
    End Property

    Public Overridable Property CCOSTOS As String
        Get
            Return MyBase.GetString(ColumnNames.CCOSTOS)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.CCOSTOS, Value)
        End Set
    End Property

    Public Overridable Property REFERENCIABASE As String
        Get
            Return MyBase.GetString(ColumnNames.REFERENCIABASE)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.REFERENCIABASE, Value)
        End Set
    End Property

    Public Overridable Property EQUIVALENCIABASE As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.EQUIVALENCIABASE)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.EQUIVALENCIABASE, Value)
        End Set
    End Property

    Public Overridable Property NORMAIFI As String
        Get
            Return MyBase.GetString(ColumnNames.NORMAIFI)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.NORMAIFI, Value)
        End Set
    End Property

    Public Overridable Property CODIGOBARRAS As String
        Get
            Return MyBase.GetString(ColumnNames.CODIGOBARRAS)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.CODIGOBARRAS, Value)
        End Set
    End Property

    Public Overridable Property BODEGA As String
        Get
            Return MyBase.GetString(ColumnNames.BODEGA)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.BODEGA, Value)
        End Set
    End Property

    ''' <summary>
    ''' Writing 0 here stores the number 0. The typed property has no way to write null.
    ''' SetColumnNull, or s_ENSAMBLADO = "", is the route to an empty column.
    ''' </summary>
    Public Overridable Property ENSAMBLADO As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.ENSAMBLADO)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.ENSAMBLADO, Value)
        End Set
    End Property

    Public Overridable Property TIPOCOSTEO As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.TIPOCOSTEO)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.TIPOCOSTEO, Value)
        End Set
    End Property

    Public Overridable Property FACTOR As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.FACTOR)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.FACTOR, Value)
        End Set
    End Property

    Public Overridable Property COLOR As String
        Get
            Return MyBase.GetString(ColumnNames.COLOR)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.COLOR, Value)
        End Set
    End Property

    Public Overridable Property SKU As String
        Get
            Return MyBase.GetString(ColumnNames.SKU)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.SKU, Value)
        End Set
    End Property

    ''' <summary>
    ''' The typed setter has no empty-string check. COLECCION = "" passes "" straight to SetString,
    ''' whereas s_COLECCION = "" calls SetColumnNull instead. The two properties therefore treat the
    ''' same input differently, and the typed one is the path that does not turn "" into null.
    ''' </summary>
    Public Overridable Property COLECCION As String
        Get
            Return MyBase.GetString(ColumnNames.COLECCION)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.COLECCION, Value)
        End Set
    End Property

    Public Overridable Property TALLAS As String
        Get
            Return MyBase.GetString(ColumnNames.TALLAS)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.TALLAS, Value)
        End Set
    End Property

    Public Overridable Property ESTAMPADO As String
        Get
            Return MyBase.GetString(ColumnNames.ESTAMPADO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.ESTAMPADO, Value)
        End Set
    End Property

    Public Overridable Property FORNITURA As String
        Get
            Return MyBase.GetString(ColumnNames.FORNITURA)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.FORNITURA, Value)
        End Set
    End Property

    Public Overridable Property BORDADO As String
        Get
            Return MyBase.GetString(ColumnNames.BORDADO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.BORDADO, Value)
        End Set
    End Property

    Public Overridable Property HILO As String
        Get
            Return MyBase.GetString(ColumnNames.HILO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.HILO, Value)
        End Set
    End Property

    Public Overridable Property FOTO As String
        Get
            Return MyBase.GetString(ColumnNames.FOTO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.FOTO, Value)
        End Set
    End Property

    Public Overridable Property DIBUJOPLANO As String
        Get
            Return MyBase.GetString(ColumnNames.DIBUJOPLANO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.DIBUJOPLANO, Value)
        End Set
    End Property

    Public Overridable Property OBSERVACIONES As String
        Get
            Return MyBase.GetString(ColumnNames.OBSERVACIONES)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.OBSERVACIONES, Value)
        End Set
    End Property

    Public Overridable Property LINEA As String
        Get
            Return MyBase.GetString(ColumnNames.LINEA)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.LINEA, Value)
        End Set
    End Property

    Public Overridable Property PONDERADO As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.PONDERADO)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.PONDERADO, Value)
        End Set
    End Property

#End Region

#Region "String Properties"

    ''' <summary>
    ''' Each s_ property is the text view of its column. Reading a null column gives
    ''' String.Empty, and writing String.Empty sets the column to null. VB's = treats Nothing as
    ''' equal to String.Empty, so assigning Nothing also sets null. An empty string therefore
    ''' cannot be stored through an s_ property. After s_NOMBRE = "", the column holds null, and
    ''' reading s_NOMBRE gives "" again only because null reads as empty.
    ''' </summary>
    Public Overridable Property s_REFERENCIA As String
        Get
            ' The null check comes first, so GetStringAsString is reached only for a column that
            ' holds a value. A null REFERENCIA therefore reads as String.Empty here, while the
            ' typed REFERENCIA getter goes to GetString with no such check.
            If Me.IsColumnNull(ColumnNames.REFERENCIA) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.REFERENCIA)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.REFERENCIA)
            Else
                ' The text goes through SetStringAsString, and its result is then assigned
                ' through the typed REFERENCIA property. That property is Overridable, so a
                ' subclass override of the typed setter also runs when the value arrives as
                ' text. Every s_ setter below follows this same route.
                Me.REFERENCIA = MyBase.SetStringAsString(ColumnNames.REFERENCIA, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_NOMBRE As String
        Get
            If Me.IsColumnNull(ColumnNames.NOMBRE) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.NOMBRE)
            End If
        End Get
        Set(ByVal Value As String)
            ' A single space is not equal to String.Empty. s_NOMBRE = " " therefore skips
            ' SetColumnNull and passes the space on through SetStringAsString, so the column holds
            ' text rather than null.
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.NOMBRE)
            Else
                Me.NOMBRE = MyBase.SetStringAsString(ColumnNames.NOMBRE, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' For Integer columns the text is converted by SetIntegerAsString. For example, "12" sets
    ''' TIPO to 12 and "" sets TIPO to null. What happens with non-numeric text is decided by
    ''' that base method, not here.
    ''' </summary>
    Public Overridable Property s_TIPO As String
        Get
            If Me.IsColumnNull(ColumnNames.TIPO) Then
                Return String.Empty
            Else
                ' A stored 0 is read through GetIntegerAsString, not through the null branch. An
                ' empty result from this getter therefore comes from a null column, not from a
                ' zero.
                Return MyBase.GetIntegerAsString(ColumnNames.TIPO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.TIPO)
            Else
                ' The converted Integer goes through the TIPO setter and so reaches SetInteger.
                ' Tracing "-5": the text is not empty, SetIntegerAsString returns -5, and TIPO =
                ' -5 calls SetInteger(ColumnNames.TIPO, -5). A later read of s_TIPO then goes back
                ' out through GetIntegerAsString.
                Me.TIPO = MyBase.SetIntegerAsString(ColumnNames.TIPO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_SUBGRUPO As String
        Get
            If Me.IsColumnNull(ColumnNames.SUBGRUPO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.SUBGRUPO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.SUBGRUPO)
            Else
                ' None of the s_ setters checks length. Text longer than its column's parameter
                ' width is accepted here and is shortened only when the command sends it, as in
                ' the SUBGRUPO example on its parameter.
                Me.SUBGRUPO = MyBase.SetStringAsString(ColumnNames.SUBGRUPO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_UNIDADMEDIDA As String
        Get
            If Me.IsColumnNull(ColumnNames.UNIDADMEDIDA) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.UNIDADMEDIDA)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.UNIDADMEDIDA)
            Else
                Me.UNIDADMEDIDA = MyBase.SetStringAsString(ColumnNames.UNIDADMEDIDA, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_REFERENCIAPROVEEDOR As String
        Get
            If Me.IsColumnNull(ColumnNames.REFERENCIAPROVEEDOR) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.REFERENCIAPROVEEDOR)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.REFERENCIAPROVEEDOR)
            Else
                Me.REFERENCIAPROVEEDOR = MyBase.SetStringAsString(ColumnNames.REFERENCIAPROVEEDOR, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only String.Empty and Nothing set null here. Whitespace such as " " is not equal to
    ''' String.Empty, so it is handed to SetDecimalAsString for conversion instead of clearing
    ''' the column.
    ''' </summary>
    Public Overridable Property s_STOCKMAXIMO As String
        Get
            If Me.IsColumnNull(ColumnNames.STOCKMAXIMO) Then
                Return String.Empty
            Else
                ' GetDecimalAsString decides the text format, including any decimal separator.
                ' This getter adds only the null-to-empty step in front of it.
                Return MyBase.GetDecimalAsString(ColumnNames.STOCKMAXIMO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.STOCKMAXIMO)
            Else
                Me.STOCKMAXIMO = MyBase.SetDecimalAsString(ColumnNames.STOCKMAXIMO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_STOCKMINIMO As String
        Get
            If Me.IsColumnNull(ColumnNames.STOCKMINIMO) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.STOCKMINIMO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.STOCKMINIMO)
            Else
                ' As with s_STOCKMAXIMO, only "" and Nothing clear the column. Text such as "abc"
                ' goes on to SetDecimalAsString, and that base method alone decides whether the
                ' text converts or the call fails.
                Me.STOCKMINIMO = MyBase.SetDecimalAsString(ColumnNames.STOCKMINIMO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_PRECIOBASE As String
        Get
            If Me.IsColumnNull(ColumnNames.PRECIOBASE) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.PRECIOBASE)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.PRECIOBASE)
            Else
                ' Text such as "0" is not empty, so it goes through SetDecimalAsString and is
                ' stored as the number 0, not as null. Only "" or Nothing takes the SetColumnNull
                ' branch above.
                Me.PRECIOBASE = MyBase.SetDecimalAsString(ColumnNames.PRECIOBASE, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_PRECIOVENTA1 As String
        Get
            If Me.IsColumnNull(ColumnNames.PRECIOVENTA1) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.PRECIOVENTA1)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.PRECIOVENTA1)
            Else
                Me.PRECIOVENTA1 = MyBase.SetDecimalAsString(ColumnNames.PRECIOVENTA1, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_PRECIOVENTA2 As String
        Get
            If Me.IsColumnNull(ColumnNames.PRECIOVENTA2) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.PRECIOVENTA2)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.PRECIOVENTA2)
            Else
                Me.PRECIOVENTA2 = MyBase.SetDecimalAsString(ColumnNames.PRECIOVENTA2, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_PRECIOVENTA3 As String
        Get
            If Me.IsColumnNull(ColumnNames.PRECIOVENTA3) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.PRECIOVENTA3)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.PRECIOVENTA3)
            Else
                Me.PRECIOVENTA3 = MyBase.SetDecimalAsString(ColumnNames.PRECIOVENTA3, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_UBICACION As String
        Get
            If Me.IsColumnNull(ColumnNames.UBICACION) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.UBICACION)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.UBICACION)
            Else
                Me.UBICACION = MyBase.SetStringAsString(ColumnNames.UBICACION, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_NUEVOPBV As String
        Get
            If Me.IsColumnNull(ColumnNames.NUEVOPBV) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.NUEVOPBV)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.NUEVOPBV)
            Else
                Me.NUEVOPBV = MyBase.SetDecimalAsString(ColumnNames.NUEVOPBV, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The date text is converted by the DateTime helpers. As with the typed property, nothing
    ''' here checks the SQL datetime range, so a parsed date that is too early passes this
    ''' setter.
    ''' </summary>
    Public Overridable Property s_FECHAPBV As String
        Get
            If Me.IsColumnNull(ColumnNames.FECHAPBV) Then
                Return String.Empty
            Else
                ' For a null FECHAPBV this property returns "". The typed FECHAPBV getter goes to
                ' GetDateTime without any null check, so code that has to show an empty date
                ' should read this property or test IsColumnNull first.
                Return MyBase.GetDateTimeAsString(ColumnNames.FECHAPBV)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.FECHAPBV)
            Else
                ' The parsed DateTime passes through the FECHAPBV setter, so a subclass override
                ' of that setter also sees dates that arrive as text. How the text is parsed, and
                ' what happens to text that is not a date, is decided by SetDateTimeAsString.
                Me.FECHAPBV = MyBase.SetDateTimeAsString(ColumnNames.FECHAPBV, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_GRUPO As String
        Get
            If Me.IsColumnNull(ColumnNames.GRUPO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.GRUPO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.GRUPO)
            Else
                Me.GRUPO = MyBase.SetStringAsString(ColumnNames.GRUPO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_DEPARTAMENTO As String
        Get
            If Me.IsColumnNull(ColumnNames.DEPARTAMENTO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.DEPARTAMENTO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.DEPARTAMENTO)
            Else
                Me.DEPARTAMENTO = MyBase.SetStringAsString(ColumnNames.DEPARTAMENTO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_CCOSTOS As String
        Get
            If Me.IsColumnNull(ColumnNames.CCOSTOS) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.CCOSTOS)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.CCOSTOS)
            Else
                Me.CCOSTOS = MyBase.SetStringAsString(ColumnNames.CCOSTOS, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_REFERENCIABASE As String
        Get
            If Me.IsColumnNull(ColumnNames.REFERENCIABASE) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.REFERENCIABASE)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.REFERENCIABASE)
            Else
                ' Setting s_REFERENCIABASE = s_REFERENCIA copies the key as text. When REFERENCIA
                ' is null, the read gives "", and this setter then makes REFERENCIABASE null as
                ' well, so the null carries over rather than becoming empty text.
                Me.REFERENCIABASE = MyBase.SetStringAsString(ColumnNames.REFERENCIABASE, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_EQUIVALENCIABASE As String
        Get
            If Me.IsColumnNull(ColumnNames.EQUIVALENCIABASE) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.EQUIVALENCIABASE)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.EQUIVALENCIABASE)
            Else
                ' Tracing "0.5": the text is not empty, so SetDecimalAsString converts it and the
                ' EQUIVALENCIABASE setter calls SetDecimal with the result. A later read of
                ' s_EQUIVALENCIABASE returns the text produced by GetDecimalAsString, in that
                ' method's own format.
                Me.EQUIVALENCIABASE = MyBase.SetDecimalAsString(ColumnNames.EQUIVALENCIABASE, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_NORMAIFI As String
        Get
            If Me.IsColumnNull(ColumnNames.NORMAIFI) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.NORMAIFI)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.NORMAIFI)
            Else
                Me.NORMAIFI = MyBase.SetStringAsString(ColumnNames.NORMAIFI, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_CODIGOBARRAS As String
        Get
            If Me.IsColumnNull(ColumnNames.CODIGOBARRAS) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.CODIGOBARRAS)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.CODIGOBARRAS)
            Else
                ' The column is text, so the value goes through SetStringAsString rather than
                ' through a numeric helper. An all-digit code such as "00123" is therefore not
                ' converted to a number on this path, unlike text passed to an Integer s_ property
                ' such as s_TIPO.
                Me.CODIGOBARRAS = MyBase.SetStringAsString(ColumnNames.CODIGOBARRAS, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_BODEGA As String
        Get
            If Me.IsColumnNull(ColumnNames.BODEGA) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.BODEGA)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.BODEGA)
            Else
                Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Empty text means null here, never 0. A zero has to be written as "0" to be stored as a
    ''' number.
    ''' </summary>
    Public Overridable Property s_ENSAMBLADO As String
        Get
            If Me.IsColumnNull(ColumnNames.ENSAMBLADO) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.ENSAMBLADO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.ENSAMBLADO)
            Else
                Me.ENSAMBLADO = MyBase.SetIntegerAsString(ColumnNames.ENSAMBLADO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_TIPOCOSTEO As String
        Get
            If Me.IsColumnNull(ColumnNames.TIPOCOSTEO) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.TIPOCOSTEO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.TIPOCOSTEO)
            Else
                Me.TIPOCOSTEO = MyBase.SetIntegerAsString(ColumnNames.TIPOCOSTEO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_FACTOR As String
        Get
            If Me.IsColumnNull(ColumnNames.FACTOR) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.FACTOR)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.FACTOR)
            Else
                Me.FACTOR = MyBase.SetDecimalAsString(ColumnNames.FACTOR, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_COLOR As String
        Get
            If Me.IsColumnNull(ColumnNames.COLOR) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.COLOR)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.COLOR)
            Else
                Me.COLOR = MyBase.SetStringAsString(ColumnNames.COLOR, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_SKU As String
        Get
            If Me.IsColumnNull(ColumnNames.SKU) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.SKU)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.SKU)
            Else
                Me.SKU = MyBase.SetStringAsString(ColumnNames.SKU, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The long text columns use the same mapping as the rest. Clearing a 4000-character field
    ''' to "" therefore stores null, not an empty string.
    ''' </summary>
    Public Overridable Property s_COLECCION As String
        Get
            If Me.IsColumnNull(ColumnNames.COLECCION) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.COLECCION)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.COLECCION)
            Else
                Me.COLECCION = MyBase.SetStringAsString(ColumnNames.COLECCION, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_TALLAS As String
        Get
            If Me.IsColumnNull(ColumnNames.TALLAS) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.TALLAS)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.TALLAS)
            Else
                Me.TALLAS = MyBase.SetStringAsString(ColumnNames.TALLAS, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_ESTAMPADO As String
        Get
            If Me.IsColumnNull(ColumnNames.ESTAMPADO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.ESTAMPADO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.ESTAMPADO)
            Else
                Me.ESTAMPADO = MyBase.SetStringAsString(ColumnNames.ESTAMPADO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_FORNITURA As String
        Get
            If Me.IsColumnNull(ColumnNames.FORNITURA) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.FORNITURA)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.FORNITURA)
            Else
                Me.FORNITURA = MyBase.SetStringAsString(ColumnNames.FORNITURA, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_BORDADO As String
        Get
            If Me.IsColumnNull(ColumnNames.BORDADO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.BORDADO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.BORDADO)
            Else
                Me.BORDADO = MyBase.SetStringAsString(ColumnNames.BORDADO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_HILO As String
        Get
            If Me.IsColumnNull(ColumnNames.HILO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.HILO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.HILO)
            Else
                Me.HILO = MyBase.SetStringAsString(ColumnNames.HILO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_FOTO As String
        Get
            If Me.IsColumnNull(ColumnNames.FOTO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.FOTO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.FOTO)
            Else
                Me.FOTO = MyBase.SetStringAsString(ColumnNames.FOTO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_DIBUJOPLANO As String
        Get
            If Me.IsColumnNull(ColumnNames.DIBUJOPLANO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.DIBUJOPLANO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.DIBUJOPLANO)
            Else
                Me.DIBUJOPLANO = MyBase.SetStringAsString(ColumnNames.DIBUJOPLANO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_OBSERVACIONES As String
        Get
            If Me.IsColumnNull(ColumnNames.OBSERVACIONES) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONES)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.OBSERVACIONES)
            Else
                Me.OBSERVACIONES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONES, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_LINEA As String
        Get
            If Me.IsColumnNull(ColumnNames.LINEA) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.LINEA)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.LINEA)
            Else
                Me.LINEA = MyBase.SetStringAsString(ColumnNames.LINEA, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_PONDERADO As String
        Get
            If Me.IsColumnNull(ColumnNames.PONDERADO) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.PONDERADO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.PONDERADO)
            Else
                ' Tracing "7": the text is not empty, so the branch above is skipped.
                ' SetIntegerAsString yields 7, and the PONDERADO setter calls SetInteger with it.
                ' A later read of s_PONDERADO returns the text of 7 through GetIntegerAsString.
                Me.PONDERADO = MyBase.SetIntegerAsString(ColumnNames.PONDERADO, Value)
            End If
        End Set
    End Property

#End Region

#Region "Where Clause"
    ''' <summary>
    ''' The clause is created on first use and kept until FlushData clears it. Every filter set
    ''' through it belongs to this entity's query.
    ''' </summary>
    Public ReadOnly Property Where As WhereClause
        Get
            ' Two reads of Where between flushes give the same object. A condition cached by a
            ' first read of Where.SKU is therefore the one a second read returns, still holding
            ' whatever value was set on it.
            If _whereClause Is Nothing Then
                ' Me is passed as the entity, which gives the clause its only route to the query.
                ' Every condition added through this clause goes into this entity's Query.
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property

    ''' <summary>
    ''' FlushData sets this field back to Nothing. That is the only place besides the Where getter
    ''' that writes it.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing

    ''' <summary>
    ''' This class is the column-by-column entry point to the entity's dynamic query. The plain
    ''' properties hand back one cached WhereParameter per column and add it to the query only
    ''' on first access. Reading Where.SKU twice therefore touches the same single condition
    ''' rather than adding two. TearOff adds a new condition on every access. That is the way to
    ''' put two conditions on one column, such as a lower and an upper bound on PRECIOBASE.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The clause keeps only a BusinessEntity reference. It reaches the entity solely
        ''' through its Query member.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            ' The entity argument is stored without a Nothing check. A WhereClause made with
            ' Nothing therefore fails with a NullReferenceException only when a column property
            ' first reaches _entity.Query.
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' The tear-off object itself is created once per clause and reused. Only its column
        ''' properties create new conditions.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    ' The tear-off holder gets a reference back to this clause, which it uses to
                    ' reach _entity. It keeps no per-column state, so one instance serves every
                    ' later TearOff access.
                    _tearOff = New TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

#Region "TearOff's"
        ''' <summary>
        ''' Every getter in this class builds a new WhereParameter and registers it with the
        ''' query before returning it. Merely reading one of these properties adds a condition.
        ''' That includes a debugger watch that evaluates it. Nothing here removes a condition
        ''' once added; only WhereClauseReset or the base flush clears them.
        ''' </summary>
        Public Class TearOffWhereParameter

            ''' <summary>
            ''' The clause reference is the holder's only state. Every column getter below goes from
            ''' it to the clause's entity and then to that entity's Query.
            ''' </summary>
            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub

            ''' <summary>
            ''' The condition uses the column name and a fresh parameter definition. Its type
            ''' and size therefore match what the stored procedures use for the same column.
            ''' </summary>
            Public ReadOnly Property REFERENCIA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA)
                    ' Registration happens inside the getter. The condition is part of the
                    ' query as soon as the property is read, before the caller sets any value
                    ' on it.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NOMBRE() As WhereParameter
                Get
                    ' Each read creates and registers a new condition. As a worked case, two reads
                    ' of Where.TearOff.NOMBRE add two NOMBRE conditions, and the query then holds
                    ' both, each with whatever value the caller sets on it.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NOMBRE, Parameters.NOMBRE)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TIPO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TIPO, Parameters.TIPO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property SUBGRUPO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.SUBGRUPO, Parameters.SUBGRUPO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property REFERENCIAPROVEEDOR() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.REFERENCIAPROVEEDOR, Parameters.REFERENCIAPROVEEDOR)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property STOCKMAXIMO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.STOCKMAXIMO, Parameters.STOCKMAXIMO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property STOCKMINIMO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.STOCKMINIMO, Parameters.STOCKMINIMO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PRECIOBASE() As WhereParameter
                Get
                    ' For a range on PRECIOBASE, one condition can come from Where.PRECIOBASE,
                    ' which is cached, and the other from Where.TearOff.PRECIOBASE, which is not.
                    ' Both sit in the same query, but only the first is returned again by later
                    ' reads of Where.PRECIOBASE.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PRECIOBASE, Parameters.PRECIOBASE)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PRECIOVENTA1() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PRECIOVENTA1, Parameters.PRECIOVENTA1)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PRECIOVENTA2() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PRECIOVENTA2, Parameters.PRECIOVENTA2)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PRECIOVENTA3() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PRECIOVENTA3, Parameters.PRECIOVENTA3)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property UBICACION() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.UBICACION, Parameters.UBICACION)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NUEVOPBV() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NUEVOPBV, Parameters.NUEVOPBV)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Reading FECHAPBV twice through TearOff gives two separate conditions on the
            ''' date. That is how a range filter on this column is built.
            ''' </summary>
            Public ReadOnly Property FECHAPBV() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHAPBV, Parameters.FECHAPBV)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property GRUPO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.GRUPO, Parameters.GRUPO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property DEPARTAMENTO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DEPARTAMENTO, Parameters.DEPARTAMENTO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CCOSTOS() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property REFERENCIABASE() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.REFERENCIABASE, Parameters.REFERENCIABASE)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property EQUIVALENCIABASE() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.EQUIVALENCIABASE, Parameters.EQUIVALENCIABASE)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NORMAIFI() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NORMAIFI, Parameters.NORMAIFI)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CODIGOBARRAS() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGOBARRAS, Parameters.CODIGOBARRAS)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property BODEGA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ENSAMBLADO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TIPOCOSTEO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TIPOCOSTEO, Parameters.TIPOCOSTEO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FACTOR() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FACTOR, Parameters.FACTOR)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property COLOR() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.COLOR, Parameters.COLOR)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property SKU() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.SKU, Parameters.SKU)
                    ' Both Where.TearOff.SKU and Where.SKU reach this getter. The difference is
                    ' that Where.SKU keeps the result in its field, so between resets it calls
                    ' here only once.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property COLECCION() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.COLECCION, Parameters.COLECCION)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TALLAS() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TALLAS, Parameters.TALLAS)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ESTAMPADO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ESTAMPADO, Parameters.ESTAMPADO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FORNITURA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FORNITURA, Parameters.FORNITURA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property BORDADO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.BORDADO, Parameters.BORDADO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property HILO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.HILO, Parameters.HILO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FOTO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FOTO, Parameters.FOTO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property DIBUJOPLANO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DIBUJOPLANO, Parameters.DIBUJOPLANO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property OBSERVACIONES() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property LINEA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.LINEA, Parameters.LINEA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PONDERADO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PONDERADO, Parameters.PONDERADO)
                    ' This is the last tear-off column getter. A new table column needs a getter
                    ' here, a cached property, a field and a reset line in WhereClause, and the
                    ' matching members in AggregateClause before it can be filtered or aggregated.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' This class is nested inside WhereClause, which lets it reach the clause's
            ''' private _entity field.
            ''' </summary>
            Private _clause As WhereClause
        End Class
#End Region

        ''' <summary>
        ''' The first access adds the condition through TearOff and stores it. Later accesses
        ''' return that same object and add nothing more, until WhereClauseReset or FlushData
        ''' clears the cache. The same pattern holds for every column property below.
        ''' </summary>
        Public ReadOnly Property REFERENCIA() As WhereParameter
            Get
                If _REFERENCIA_W Is Nothing Then
                    ' The condition is obtained through the TearOff property, so it is created and
                    ' registered exactly as a tear-off would be. What sets it apart is only that
                    ' the result is kept in _REFERENCIA_W.
                    _REFERENCIA_W = TearOff.REFERENCIA
                End If
                Return _REFERENCIA_W
            End Get
        End Property

        Public ReadOnly Property NOMBRE() As WhereParameter
            Get
                If _NOMBRE_W Is Nothing Then
                    _NOMBRE_W = TearOff.NOMBRE
                End If
                Return _NOMBRE_W
            End Get
        End Property

        Public ReadOnly Property TIPO() As WhereParameter
            Get
                If _TIPO_W Is Nothing Then
                    _TIPO_W = TearOff.TIPO
                End If
                Return _TIPO_W
            End Get
        End Property

        Public ReadOnly Property SUBGRUPO() As WhereParameter
            Get
                If _SUBGRUPO_W Is Nothing Then
                    _SUBGRUPO_W = TearOff.SUBGRUPO
                End If
                Return _SUBGRUPO_W
            End Get
        End Property

        Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
            Get
                If _UNIDADMEDIDA_W Is Nothing Then
                    _UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
                End If
                Return _UNIDADMEDIDA_W
            End Get
        End Property

        Public ReadOnly Property REFERENCIAPROVEEDOR() As WhereParameter
            Get
                If _REFERENCIAPROVEEDOR_W Is Nothing Then
                    _REFERENCIAPROVEEDOR_W = TearOff.REFERENCIAPROVEEDOR
                End If
                Return _REFERENCIAPROVEEDOR_W
            End Get
        End Property

        Public ReadOnly Property STOCKMAXIMO() As WhereParameter
            Get
                If _STOCKMAXIMO_W Is Nothing Then
                    _STOCKMAXIMO_W = TearOff.STOCKMAXIMO
                End If
                Return _STOCKMAXIMO_W
            End Get
        End Property

        Public ReadOnly Property STOCKMINIMO() As WhereParameter
            Get
                If _STOCKMINIMO_W Is Nothing Then
                    _STOCKMINIMO_W = TearOff.STOCKMINIMO
                End If
                Return _STOCKMINIMO_W
            End Get
        End Property

        Public ReadOnly Property PRECIOBASE() As WhereParameter
            Get
                If _PRECIOBASE_W Is Nothing Then
                    ' Once cached, this field is the only handle the clause keeps on the
                    ' PRECIOBASE condition. Tear-off conditions on the same column are not stored
                    ' anywhere here, so only the caller's own reference reaches them.
                    _PRECIOBASE_W = TearOff.PRECIOBASE
                End If
                Return _PRECIOBASE_W
            End Get
        End Property

        Public ReadOnly Property PRECIOVENTA1() As WhereParameter
            Get
                If _PRECIOVENTA1_W Is Nothing Then
                    _PRECIOVENTA1_W = TearOff.PRECIOVENTA1
                End If
                Return _PRECIOVENTA1_W
            End Get
        End Property

        Public ReadOnly Property PRECIOVENTA2() As WhereParameter
            Get
                If _PRECIOVENTA2_W Is Nothing Then
                    _PRECIOVENTA2_W = TearOff.PRECIOVENTA2
                End If
                Return _PRECIOVENTA2_W
            End Get
        End Property

        Public ReadOnly Property PRECIOVENTA3() As WhereParameter
            Get
                If _PRECIOVENTA3_W Is Nothing Then
                    _PRECIOVENTA3_W = TearOff.PRECIOVENTA3
                End If
                Return _PRECIOVENTA3_W
            End Get
        End Property

        Public ReadOnly Property UBICACION() As WhereParameter
            Get
                If _UBICACION_W Is Nothing Then
                    _UBICACION_W = TearOff.UBICACION
                End If
                Return _UBICACION_W
            End Get
        End Property

        Public ReadOnly Property NUEVOPBV() As WhereParameter
            Get
                If _NUEVOPBV_W Is Nothing Then
                    _NUEVOPBV_W = TearOff.NUEVOPBV
                End If
                Return _NUEVOPBV_W
            End Get
        End Property

        Public ReadOnly Property FECHAPBV() As WhereParameter
            Get
                If _FECHAPBV_W Is Nothing Then
                    _FECHAPBV_W = TearOff.FECHAPBV
                End If
                Return _FECHAPBV_W
            End Get
        End Property

        Public ReadOnly Property GRUPO() As WhereParameter
            Get
                If _GRUPO_W Is Nothing Then
                    _GRUPO_W = TearOff.GRUPO
                End If
                Return _GRUPO_W
            End Get
        End Property

        Public ReadOnly Property DEPARTAMENTO() As WhereParameter
            Get
                If _DEPARTAMENTO_W Is Nothing Then
                    _DEPARTAMENTO_W = TearOff.DEPARTAMENTO
                End If
                Return _DEPARTAMENTO_W
            End Get
        End Property

        Public ReadOnly Property CCOSTOS() As WhereParameter
            Get
                If _CCOSTOS_W Is Nothing Then
                    _CCOSTOS_W = TearOff.CCOSTOS
                End If
                Return _CCOSTOS_W
            End Get
        End Property

        Public ReadOnly Property REFERENCIABASE() As WhereParameter
            Get
                If _REFERENCIABASE_W Is Nothing Then
                    _REFERENCIABASE_W = TearOff.REFERENCIABASE
                End If
                Return _REFERENCIABASE_W
            End Get
        End Property

        Public ReadOnly Property EQUIVALENCIABASE() As WhereParameter
            Get
                If _EQUIVALENCIABASE_W Is Nothing Then
                    _EQUIVALENCIABASE_W = TearOff.EQUIVALENCIABASE
                End If
                Return _EQUIVALENCIABASE_W
            End Get
        End Property

        Public ReadOnly Property NORMAIFI() As WhereParameter
            Get
                If _NORMAIFI_W Is Nothing Then
                    _NORMAIFI_W = TearOff.NORMAIFI
                End If
                Return _NORMAIFI_W
            End Get
        End Property

        Public ReadOnly Property CODIGOBARRAS() As WhereParameter
            Get
                If _CODIGOBARRAS_W Is Nothing Then
                    _CODIGOBARRAS_W = TearOff.CODIGOBARRAS
                End If
                Return _CODIGOBARRAS_W
            End Get
        End Property

        Public ReadOnly Property BODEGA() As WhereParameter
            Get
                If _BODEGA_W Is Nothing Then
                    _BODEGA_W = TearOff.BODEGA
                End If
                Return _BODEGA_W
            End Get
        End Property

        Public ReadOnly Property ENSAMBLADO() As WhereParameter
            Get
                If _ENSAMBLADO_W Is Nothing Then
                    _ENSAMBLADO_W = TearOff.ENSAMBLADO
                End If
                Return _ENSAMBLADO_W
            End Get
        End Property

        Public ReadOnly Property TIPOCOSTEO() As WhereParameter
            Get
                If _TIPOCOSTEO_W Is Nothing Then
                    _TIPOCOSTEO_W = TearOff.TIPOCOSTEO
                End If
                Return _TIPOCOSTEO_W
            End Get
        End Property

        Public ReadOnly Property FACTOR() As WhereParameter
            Get
                If _FACTOR_W Is Nothing Then
                    _FACTOR_W = TearOff.FACTOR
                End If
                Return _FACTOR_W
            End Get
        End Property

        Public ReadOnly Property COLOR() As WhereParameter
            Get
                If _COLOR_W Is Nothing Then
                    _COLOR_W = TearOff.COLOR
                End If
                Return _COLOR_W
            End Get
        End Property

        Public ReadOnly Property SKU() As WhereParameter
            Get
                If _SKU_W Is Nothing Then
                    _SKU_W = TearOff.SKU
                End If
                Return _SKU_W
            End Get
        End Property

        Public ReadOnly Property COLECCION() As WhereParameter
            Get
                If _COLECCION_W Is Nothing Then
                    _COLECCION_W = TearOff.COLECCION
                End If
                Return _COLECCION_W
            End Get
        End Property

        Public ReadOnly Property TALLAS() As WhereParameter
            Get
                If _TALLAS_W Is Nothing Then
                    _TALLAS_W = TearOff.TALLAS
                End If
                Return _TALLAS_W
            End Get
        End Property

        Public ReadOnly Property ESTAMPADO() As WhereParameter
            Get
                If _ESTAMPADO_W Is Nothing Then
                    _ESTAMPADO_W = TearOff.ESTAMPADO
                End If
                Return _ESTAMPADO_W
            End Get
        End Property

        Public ReadOnly Property FORNITURA() As WhereParameter
            Get
                If _FORNITURA_W Is Nothing Then
                    _FORNITURA_W = TearOff.FORNITURA
                End If
                Return _FORNITURA_W
            End Get
        End Property

        Public ReadOnly Property BORDADO() As WhereParameter
            Get
                If _BORDADO_W Is Nothing Then
                    _BORDADO_W = TearOff.BORDADO
                End If
                Return _BORDADO_W
            End Get
        End Property

        Public ReadOnly Property HILO() As WhereParameter
            Get
                If _HILO_W Is Nothing Then
                    _HILO_W = TearOff.HILO
                End If
                Return _HILO_W
            End Get
        End Property

        Public ReadOnly Property FOTO() As WhereParameter
            Get
                If _FOTO_W Is Nothing Then
                    _FOTO_W = TearOff.FOTO
                End If
                Return _FOTO_W
            End Get
        End Property

        Public ReadOnly Property DIBUJOPLANO() As WhereParameter
            Get
                If _DIBUJOPLANO_W Is Nothing Then
                    _DIBUJOPLANO_W = TearOff.DIBUJOPLANO
                End If
                Return _DIBUJOPLANO_W
            End Get
        End Property

        Public ReadOnly Property OBSERVACIONES() As WhereParameter
            Get
                If _OBSERVACIONES_W Is Nothing Then
                    _OBSERVACIONES_W = TearOff.OBSERVACIONES
                End If
                Return _OBSERVACIONES_W
            End Get
        End Property

        Public ReadOnly Property LINEA() As WhereParameter
            Get
                If _LINEA_W Is Nothing Then
                    _LINEA_W = TearOff.LINEA
                End If
                Return _LINEA_W
            End Get
        End Property

        Public ReadOnly Property PONDERADO() As WhereParameter
            Get
                If _PONDERADO_W Is Nothing Then
                    _PONDERADO_W = TearOff.PONDERADO
                End If
                Return _PONDERADO_W
            End Get
        End Property

        ''' <summary>
        ''' A field holding Nothing means that column has no cached condition since the last
        ''' reset. The next access to the column property adds one to the query.
        ''' </summary>
        Private _REFERENCIA_W As WhereParameter = Nothing
        Private _NOMBRE_W As WhereParameter = Nothing
        Private _TIPO_W As WhereParameter = Nothing
        Private _SUBGRUPO_W As WhereParameter = Nothing
        Private _UNIDADMEDIDA_W As WhereParameter = Nothing
        Private _REFERENCIAPROVEEDOR_W As WhereParameter = Nothing
        Private _STOCKMAXIMO_W As WhereParameter = Nothing
        Private _STOCKMINIMO_W As WhereParameter = Nothing
        Private _PRECIOBASE_W As WhereParameter = Nothing
        Private _PRECIOVENTA1_W As WhereParameter = Nothing
        Private _PRECIOVENTA2_W As WhereParameter = Nothing
        Private _PRECIOVENTA3_W As WhereParameter = Nothing
        Private _UBICACION_W As WhereParameter = Nothing
        Private _NUEVOPBV_W As WhereParameter = Nothing
        Private _FECHAPBV_W As WhereParameter = Nothing
        Private _GRUPO_W As WhereParameter = Nothing
        Private _DEPARTAMENTO_W As WhereParameter = Nothing
        Private _CCOSTOS_W As WhereParameter = Nothing
        Private _REFERENCIABASE_W As WhereParameter = Nothing
        Private _EQUIVALENCIABASE_W As WhereParameter = Nothing
        Private _NORMAIFI_W As WhereParameter = Nothing
        Private _CODIGOBARRAS_W As WhereParameter = Nothing
        Private _BODEGA_W As WhereParameter = Nothing
        Private _ENSAMBLADO_W As WhereParameter = Nothing
        Private _TIPOCOSTEO_W As WhereParameter = Nothing
        Private _FACTOR_W As WhereParameter = Nothing
        Private _COLOR_W As WhereParameter = Nothing
        Private _SKU_W As WhereParameter = Nothing
        Private _COLECCION_W As WhereParameter = Nothing
        Private _TALLAS_W As WhereParameter = Nothing
        Private _ESTAMPADO_W As WhereParameter = Nothing
        Private _FORNITURA_W As WhereParameter = Nothing
        Private _BORDADO_W As WhereParameter = Nothing
        Private _HILO_W As WhereParameter = Nothing
        Private _FOTO_W As WhereParameter = Nothing
        Private _DIBUJOPLANO_W As WhereParameter = Nothing
        Private _OBSERVACIONES_W As WhereParameter = Nothing
        Private _LINEA_W As WhereParameter = Nothing
        Private _PONDERADO_W As WhereParameter = Nothing

        ''' <summary>
        ''' Both halves of this reset are needed. Clearing only the fields would leave the old
        ''' conditions in the query. Flushing only the query would leave cached parameters
        ''' behind, and the column properties would keep returning them. Those parameters are no
        ''' longer in the query, so values set on them would filter nothing. Clearing the cache
        ''' makes the next access to a column add a fresh condition.
        ''' </summary>
        Public Sub WhereClauseReset()

            ' Each of the 39 fields has a line here, in the same order as the declarations above.
            ' A new column's field needs its own line, or its property keeps handing back a
            ' condition that the flush below has taken out of the query.
            _REFERENCIA_W = Nothing
            _NOMBRE_W = Nothing
            _TIPO_W = Nothing
            _SUBGRUPO_W = Nothing
            _UNIDADMEDIDA_W = Nothing
            _REFERENCIAPROVEEDOR_W = Nothing
            _STOCKMAXIMO_W = Nothing
            _STOCKMINIMO_W = Nothing
            _PRECIOBASE_W = Nothing
            _PRECIOVENTA1_W = Nothing
            _PRECIOVENTA2_W = Nothing
            _PRECIOVENTA3_W = Nothing
            _UBICACION_W = Nothing
            _NUEVOPBV_W = Nothing
            _FECHAPBV_W = Nothing
            _GRUPO_W = Nothing
            _DEPARTAMENTO_W = Nothing
            _CCOSTOS_W = Nothing
            _REFERENCIABASE_W = Nothing
            _EQUIVALENCIABASE_W = Nothing
            _NORMAIFI_W = Nothing
            _CODIGOBARRAS_W = Nothing
            _BODEGA_W = Nothing
            _ENSAMBLADO_W = Nothing
            _TIPOCOSTEO_W = Nothing
            _FACTOR_W = Nothing
            _COLOR_W = Nothing
            _SKU_W = Nothing
            _COLECCION_W = Nothing
            _TALLAS_W = Nothing
            _ESTAMPADO_W = Nothing
            _FORNITURA_W = Nothing
            _BORDADO_W = Nothing
            _HILO_W = Nothing
            _FOTO_W = Nothing
            _DIBUJOPLANO_W = Nothing
            _OBSERVACIONES_W = Nothing
            _LINEA_W = Nothing
            _PONDERADO_W = Nothing
            ' The query flush comes after the fields are cleared. Nothing between the two steps
            ' reads a field, so the end state would be the same in either order. Tear-off
            ' conditions are removed by this flush too, although no field here ever pointed at
            ' them.
            Me._entity.Query.FlushWhereParameters()

        End Sub

        Private _entity As BusinessEntity
        ''' <summary>
        ''' _tearOff starts as Nothing and is set by the first TearOff read. WhereClauseReset does
        ''' not clear it, and the holder keeps no conditions of its own, so reusing it after a reset
        ''' adds only fresh conditions.
        ''' </summary>
        Private _tearOff As TearOffWhereParameter
    End Class
#End Region

    ''' <summary>
    ''' This is created on first use and kept until FlushData clears it, like Where.
    ''' </summary>
    Public ReadOnly Property Aggregate As AggregateClause
        Get
            ' Two reads of Aggregate between flushes give the same clause, and its column caches
            ' with it. Where and Aggregate are separate objects with separate caches, but both add
            ' to the entity's one Query.
            If _aggregateClause Is Nothing Then
                ' Me is passed as the entity, as with WhereClause. Aggregates added through this
                ' clause therefore go to the same Query that holds the Where conditions.
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property

    ''' <summary>
    ''' This field and _whereClause are the only state FlushData clears in this class before it
    ''' calls the base flush.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing

    ''' <summary>
    ''' This class mirrors WhereClause for aggregate columns. The plain properties cache one
    ''' AggregateParameter per column and add it on first access. TearOff adds a new one on
    ''' every access. Two aggregates on the same column, for example over STOCKMAXIMO, therefore
    ''' need TearOff for the second.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                ' The holder is created on the first TearOff read and reused afterwards.
                ' AggregateClauseReset leaves it in place.
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

#Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' Each getter here adds a new AggregateParameter to the query's aggregate list and
        ''' returns it. The local variable is named where, but it holds an aggregate.
        ''' </summary>
        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub

            ''' <summary>
            ''' Aggregates take the same column names and parameter definitions as the filters.
            ''' A change in ColumnNames or Parameters moves both together.
            ''' </summary>
            Public ReadOnly Property REFERENCIA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NOMBRE() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NOMBRE, Parameters.NOMBRE)
                    ' An aggregate over NOMBRE carries the width-70 VarChar definition, the same
                    ' one the insert and update commands use for this column.
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TIPO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TIPO, Parameters.TIPO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property SUBGRUPO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SUBGRUPO, Parameters.SUBGRUPO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property REFERENCIAPROVEEDOR() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.REFERENCIAPROVEEDOR, Parameters.REFERENCIAPROVEEDOR)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property STOCKMAXIMO() As AggregateParameter
                Get
                    ' Each read of this getter adds another STOCKMAXIMO aggregate to the query. A
                    ' debugger watch that evaluates it adds one more on each evaluation, as with
                    ' the Where tear-offs.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.STOCKMAXIMO, Parameters.STOCKMAXIMO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property STOCKMINIMO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.STOCKMINIMO, Parameters.STOCKMINIMO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PRECIOBASE() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PRECIOBASE, Parameters.PRECIOBASE)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PRECIOVENTA1() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PRECIOVENTA1, Parameters.PRECIOVENTA1)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PRECIOVENTA2() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PRECIOVENTA2, Parameters.PRECIOVENTA2)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PRECIOVENTA3() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PRECIOVENTA3, Parameters.PRECIOVENTA3)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property UBICACION() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.UBICACION, Parameters.UBICACION)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NUEVOPBV() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUEVOPBV, Parameters.NUEVOPBV)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FECHAPBV() As AggregateParameter
                Get
                    ' The aggregate carries the DateTime definition of FECHAPBV, the same
                    ' definition that the filters and the save commands use for this column.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHAPBV, Parameters.FECHAPBV)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property GRUPO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.GRUPO, Parameters.GRUPO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property DEPARTAMENTO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DEPARTAMENTO, Parameters.DEPARTAMENTO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CCOSTOS() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property REFERENCIABASE() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.REFERENCIABASE, Parameters.REFERENCIABASE)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property EQUIVALENCIABASE() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.EQUIVALENCIABASE, Parameters.EQUIVALENCIABASE)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NORMAIFI() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NORMAIFI, Parameters.NORMAIFI)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CODIGOBARRAS() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGOBARRAS, Parameters.CODIGOBARRAS)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property BODEGA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BODEGA, Parameters.BODEGA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ENSAMBLADO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TIPOCOSTEO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TIPOCOSTEO, Parameters.TIPOCOSTEO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FACTOR() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FACTOR, Parameters.FACTOR)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property COLOR() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.COLOR, Parameters.COLOR)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property SKU() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SKU, Parameters.SKU)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property COLECCION() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.COLECCION, Parameters.COLECCION)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TALLAS() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TALLAS, Parameters.TALLAS)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ESTAMPADO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ESTAMPADO, Parameters.ESTAMPADO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FORNITURA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FORNITURA, Parameters.FORNITURA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property BORDADO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BORDADO, Parameters.BORDADO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property HILO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.HILO, Parameters.HILO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FOTO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FOTO, Parameters.FOTO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property DIBUJOPLANO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DIBUJOPLANO, Parameters.DIBUJOPLANO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property OBSERVACIONES() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property LINEA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.LINEA, Parameters.LINEA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PONDERADO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PONDERADO, Parameters.PONDERADO)
                    ' PONDERADO is the last aggregate tear-off. Its getter has the same shape as
                    ' the others: build the parameter, register it with the query, return it.
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Being nested inside AggregateClause lets this class read the clause's private
            ''' _entity field.
            ''' </summary>
            Private _clause As AggregateClause
        End Class
#End Region

        ''' <summary>
        ''' The first access adds the aggregate through TearOff and stores it. Later accesses
        ''' return that same object until AggregateClauseReset or FlushData clears it.
        ''' </summary>
        Public ReadOnly Property REFERENCIA() As AggregateParameter
            Get
                If _REFERENCIA_W Is Nothing Then
                    _REFERENCIA_W = TearOff.REFERENCIA
                End If
                Return _REFERENCIA_W
            End Get
        End Property

        Public ReadOnly Property NOMBRE() As AggregateParameter
            Get
                If _NOMBRE_W Is Nothing Then
                    _NOMBRE_W = TearOff.NOMBRE
                End If
                Return _NOMBRE_W
            End Get
        End Property

        Public ReadOnly Property TIPO() As AggregateParameter
            Get
                If _TIPO_W Is Nothing Then
                    _TIPO_W = TearOff.TIPO
                End If
                Return _TIPO_W
            End Get
        End Property

        Public ReadOnly Property SUBGRUPO() As AggregateParameter
            Get
                If _SUBGRUPO_W Is Nothing Then
                    _SUBGRUPO_W = TearOff.SUBGRUPO
                End If
                Return _SUBGRUPO_W
            End Get
        End Property

        Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter
            Get
                If _UNIDADMEDIDA_W Is Nothing Then
                    _UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
                End If
                Return _UNIDADMEDIDA_W
            End Get
        End Property

        Public ReadOnly Property REFERENCIAPROVEEDOR() As AggregateParameter
            Get
                If _REFERENCIAPROVEEDOR_W Is Nothing Then
                    _REFERENCIAPROVEEDOR_W = TearOff.REFERENCIAPROVEEDOR
                End If
                Return _REFERENCIAPROVEEDOR_W
            End Get
        End Property

        Public ReadOnly Property STOCKMAXIMO() As AggregateParameter
            Get
                If _STOCKMAXIMO_W Is Nothing Then
                    ' The first read adds the STOCKMAXIMO aggregate, and later reads return that
                    ' same object. Configuring it twice therefore changes one aggregate rather
                    ' than adding a second.
                    _STOCKMAXIMO_W = TearOff.STOCKMAXIMO
                End If
                Return _STOCKMAXIMO_W
            End Get
        End Property

        Public ReadOnly Property STOCKMINIMO() As AggregateParameter
            Get
                If _STOCKMINIMO_W Is Nothing Then
                    _STOCKMINIMO_W = TearOff.STOCKMINIMO
                End If
                Return _STOCKMINIMO_W
            End Get
        End Property

        Public ReadOnly Property PRECIOBASE() As AggregateParameter
            Get
                If _PRECIOBASE_W Is Nothing Then
                    _PRECIOBASE_W = TearOff.PRECIOBASE
                End If
                Return _PRECIOBASE_W
            End Get
        End Property

        Public ReadOnly Property PRECIOVENTA1() As AggregateParameter
            Get
                If _PRECIOVENTA1_W Is Nothing Then
                    _PRECIOVENTA1_W = TearOff.PRECIOVENTA1
                End If
                Return _PRECIOVENTA1_W
            End Get
        End Property

        Public ReadOnly Property PRECIOVENTA2() As AggregateParameter
            Get
                If _PRECIOVENTA2_W Is Nothing Then
                    _PRECIOVENTA2_W = TearOff.PRECIOVENTA2
                End If
                Return _PRECIOVENTA2_W
            End Get
        End Property

        Public ReadOnly Property PRECIOVENTA3() As AggregateParameter
            Get
                If _PRECIOVENTA3_W Is Nothing Then
                    _PRECIOVENTA3_W = TearOff.PRECIOVENTA3
                End If
                Return _PRECIOVENTA3_W
            End Get
        End Property

        Public ReadOnly Property UBICACION() As AggregateParameter
            Get
                If _UBICACION_W Is Nothing Then
                    _UBICACION_W = TearOff.UBICACION
                End If
                Return _UBICACION_W
            End Get
        End Property

        Public ReadOnly Property NUEVOPBV() As AggregateParameter
            Get
                If _NUEVOPBV_W Is Nothing Then
                    _NUEVOPBV_W = TearOff.NUEVOPBV
                End If
                Return _NUEVOPBV_W
            End Get
        End Property

        Public ReadOnly Property FECHAPBV() As AggregateParameter
            Get
                If _FECHAPBV_W Is Nothing Then
                    _FECHAPBV_W = TearOff.FECHAPBV
                End If
                Return _FECHAPBV_W
            End Get
        End Property

        Public ReadOnly Property GRUPO() As AggregateParameter
            Get
                If _GRUPO_W Is Nothing Then
                    _GRUPO_W = TearOff.GRUPO
                End If
                Return _GRUPO_W
            End Get
        End Property

        Public ReadOnly Property DEPARTAMENTO() As AggregateParameter
            Get
                If _DEPARTAMENTO_W Is Nothing Then
                    _DEPARTAMENTO_W = TearOff.DEPARTAMENTO
                End If
                Return _DEPARTAMENTO_W
            End Get
        End Property

        Public ReadOnly Property CCOSTOS() As AggregateParameter
            Get
                If _CCOSTOS_W Is Nothing Then
                    _CCOSTOS_W = TearOff.CCOSTOS
                End If
                Return _CCOSTOS_W
            End Get
        End Property

        Public ReadOnly Property REFERENCIABASE() As AggregateParameter
            Get
                If _REFERENCIABASE_W Is Nothing Then
                    _REFERENCIABASE_W = TearOff.REFERENCIABASE
                End If
                Return _REFERENCIABASE_W
            End Get
        End Property

        Public ReadOnly Property EQUIVALENCIABASE() As AggregateParameter
            Get
                If _EQUIVALENCIABASE_W Is Nothing Then
                    _EQUIVALENCIABASE_W = TearOff.EQUIVALENCIABASE
                End If
                Return _EQUIVALENCIABASE_W
            End Get
        End Property

        Public ReadOnly Property NORMAIFI() As AggregateParameter
            Get
                If _NORMAIFI_W Is Nothing Then
                    _NORMAIFI_W = TearOff.NORMAIFI
                End If
                Return _NORMAIFI_W
            End Get
        End Property

        Public ReadOnly Property CODIGOBARRAS() As AggregateParameter
            Get
                If _CODIGOBARRAS_W Is Nothing Then
                    _CODIGOBARRAS_W = TearOff.CODIGOBARRAS
                End If
                Return _CODIGOBARRAS_W
            End Get
        End Property

        Public ReadOnly Property BODEGA() As AggregateParameter
            Get
                If _BODEGA_W Is Nothing Then
                    _BODEGA_W = TearOff.BODEGA
                End If
                Return _BODEGA_W
            End Get
        End Property

        Public ReadOnly Property ENSAMBLADO() As AggregateParameter
            Get
                If _ENSAMBLADO_W Is Nothing Then
                    _ENSAMBLADO_W = TearOff.ENSAMBLADO
                End If
                Return _ENSAMBLADO_W
            End Get
        End Property

        Public ReadOnly Property TIPOCOSTEO() As AggregateParameter
            Get
                If _TIPOCOSTEO_W Is Nothing Then
                    _TIPOCOSTEO_W = TearOff.TIPOCOSTEO
                End If
                Return _TIPOCOSTEO_W
            End Get
        End Property

        Public ReadOnly Property FACTOR() As AggregateParameter
            Get
                If _FACTOR_W Is Nothing Then
                    _FACTOR_W = TearOff.FACTOR
                End If
                Return _FACTOR_W
            End Get
        End Property

        Public ReadOnly Property COLOR() As AggregateParameter
            Get
                If _COLOR_W Is Nothing Then
                    _COLOR_W = TearOff.COLOR
                End If
                Return _COLOR_W
            End Get
        End Property

        Public ReadOnly Property SKU() As AggregateParameter
            Get
                If _SKU_W Is Nothing Then
                    _SKU_W = TearOff.SKU
                End If
                Return _SKU_W
            End Get
        End Property

        Public ReadOnly Property COLECCION() As AggregateParameter
            Get
                If _COLECCION_W Is Nothing Then
                    _COLECCION_W = TearOff.COLECCION
                End If
                Return _COLECCION_W
            End Get
        End Property

        Public ReadOnly Property TALLAS() As AggregateParameter
            Get
                If _TALLAS_W Is Nothing Then
                    _TALLAS_W = TearOff.TALLAS
                End If
                Return _TALLAS_W
            End Get
        End Property

        Public ReadOnly Property ESTAMPADO() As AggregateParameter
            Get
                If _ESTAMPADO_W Is Nothing Then
                    _ESTAMPADO_W = TearOff.ESTAMPADO
                End If
                Return _ESTAMPADO_W
            End Get
        End Property

        Public ReadOnly Property FORNITURA() As AggregateParameter
            Get
                If _FORNITURA_W Is Nothing Then
                    _FORNITURA_W = TearOff.FORNITURA
                End If
                Return _FORNITURA_W
            End Get
        End Property

        Public ReadOnly Property BORDADO() As AggregateParameter
            Get
                If _BORDADO_W Is Nothing Then
                    _BORDADO_W = TearOff.BORDADO
                End If
                Return _BORDADO_W
            End Get
        End Property

        Public ReadOnly Property HILO() As AggregateParameter
            Get
                If _HILO_W Is Nothing Then
                    _HILO_W = TearOff.HILO
                End If
                Return _HILO_W
            End Get
        End Property

        Public ReadOnly Property FOTO() As AggregateParameter
            Get
                If _FOTO_W Is Nothing Then
                    _FOTO_W = TearOff.FOTO
                End If
                Return _FOTO_W
            End Get
        End Property

        Public ReadOnly Property DIBUJOPLANO() As AggregateParameter
            Get
                If _DIBUJOPLANO_W Is Nothing Then
                    _DIBUJOPLANO_W = TearOff.DIBUJOPLANO
                End If
                Return _DIBUJOPLANO_W
            End Get
        End Property

        Public ReadOnly Property OBSERVACIONES() As AggregateParameter
            Get
                If _OBSERVACIONES_W Is Nothing Then
                    _OBSERVACIONES_W = TearOff.OBSERVACIONES
                End If
                Return _OBSERVACIONES_W
            End Get
        End Property

        Public ReadOnly Property LINEA() As AggregateParameter
            Get
                If _LINEA_W Is Nothing Then
                    _LINEA_W = TearOff.LINEA
                End If
                Return _LINEA_W
            End Get
        End Property

        Public ReadOnly Property PONDERADO() As AggregateParameter
            Get
                If _PONDERADO_W Is Nothing Then
                    ' This is the last cached aggregate property. Each column has the same three
                    ' members here: this property, a field below and a line in
                    ' AggregateClauseReset.
                    _PONDERADO_W = TearOff.PONDERADO
                End If
                Return _PONDERADO_W
            End Get
        End Property

        ''' <summary>
        ''' A field holding Nothing means no aggregate has been added for that column since the
        ''' last reset.
        ''' </summary>
        Private _REFERENCIA_W As AggregateParameter = Nothing
        Private _NOMBRE_W As AggregateParameter = Nothing
        Private _TIPO_W As AggregateParameter = Nothing
        Private _SUBGRUPO_W As AggregateParameter = Nothing
        Private _UNIDADMEDIDA_W As AggregateParameter = Nothing
        Private _REFERENCIAPROVEEDOR_W As AggregateParameter = Nothing
        Private _STOCKMAXIMO_W As AggregateParameter = Nothing
        Private _STOCKMINIMO_W As AggregateParameter = Nothing
        Private _PRECIOBASE_W As AggregateParameter = Nothing
        Private _PRECIOVENTA1_W As AggregateParameter = Nothing
        Private _PRECIOVENTA2_W As AggregateParameter = Nothing
        Private _PRECIOVENTA3_W As AggregateParameter = Nothing
        Private _UBICACION_W As AggregateParameter = Nothing
        Private _NUEVOPBV_W As AggregateParameter = Nothing
        Private _FECHAPBV_W As AggregateParameter = Nothing
        Private _GRUPO_W As AggregateParameter = Nothing
        Private _DEPARTAMENTO_W As AggregateParameter = Nothing
        Private _CCOSTOS_W As AggregateParameter = Nothing
        Private _REFERENCIABASE_W As AggregateParameter = Nothing
        Private _EQUIVALENCIABASE_W As AggregateParameter = Nothing
        Private _NORMAIFI_W As AggregateParameter = Nothing
        Private _CODIGOBARRAS_W As AggregateParameter = Nothing
        Private _BODEGA_W As AggregateParameter = Nothing
        Private _ENSAMBLADO_W As AggregateParameter = Nothing
        Private _TIPOCOSTEO_W As AggregateParameter = Nothing
        Private _FACTOR_W As AggregateParameter = Nothing
        Private _COLOR_W As AggregateParameter = Nothing
        Private _SKU_W As AggregateParameter = Nothing
        Private _COLECCION_W As AggregateParameter = Nothing
        Private _TALLAS_W As AggregateParameter = Nothing
        Private _ESTAMPADO_W As AggregateParameter = Nothing
        Private _FORNITURA_W As AggregateParameter = Nothing
        Private _BORDADO_W As AggregateParameter = Nothing
        Private _HILO_W As AggregateParameter = Nothing
        Private _FOTO_W As AggregateParameter = Nothing
        Private _DIBUJOPLANO_W As AggregateParameter = Nothing
        Private _OBSERVACIONES_W As AggregateParameter = Nothing
        Private _LINEA_W As AggregateParameter = Nothing
        Private _PONDERADO_W As AggregateParameter = Nothing

        ''' <summary>
        ''' This is the same two-part reset as WhereClauseReset, applied to aggregates only. It
        ''' calls FlushAggregateParameters and leaves any Where conditions in the query
        ''' untouched. The two resets are independent and must each be called when both are
        ''' wanted.
        ''' </summary>
        Public Sub AggregateClauseReset()

            ' Each field is cleared in declaration order. A new column's field needs a line here
            ' as well as in WhereClauseReset, because the two resets share no code.
            _REFERENCIA_W = Nothing
            _NOMBRE_W = Nothing
            _TIPO_W = Nothing
            _SUBGRUPO_W = Nothing
            _UNIDADMEDIDA_W = Nothing
            _REFERENCIAPROVEEDOR_W = Nothing
            _STOCKMAXIMO_W = Nothing
            _STOCKMINIMO_W = Nothing
            _PRECIOBASE_W = Nothing
            _PRECIOVENTA1_W = Nothing
            _PRECIOVENTA2_W = Nothing
            _PRECIOVENTA3_W = Nothing
            _UBICACION_W = Nothing
            _NUEVOPBV_W = Nothing
            _FECHAPBV_W = Nothing
            _GRUPO_W = Nothing
            _DEPARTAMENTO_W = Nothing
            _CCOSTOS_W = Nothing
            _REFERENCIABASE_W = Nothing
            _EQUIVALENCIABASE_W = Nothing
            _NORMAIFI_W = Nothing
            _CODIGOBARRAS_W = Nothing
            _BODEGA_W = Nothing
            _ENSAMBLADO_W = Nothing
            _TIPOCOSTEO_W = Nothing
            _FACTOR_W = Nothing
            _COLOR_W = Nothing
            _SKU_W = Nothing
            _COLECCION_W = Nothing
            _TALLAS_W = Nothing
            _ESTAMPADO_W = Nothing
            _FORNITURA_W = Nothing
            _BORDADO_W = Nothing
            _HILO_W = Nothing
            _FOTO_W = Nothing
            _DIBUJOPLANO_W = Nothing
            _OBSERVACIONES_W = Nothing
            _LINEA_W = Nothing
            _PONDERADO_W = Nothing
            ' Only aggregates are flushed. Where conditions stay in the query, and the cached
            ' fields of WhereClause keep pointing at them, so they remain in effect until
            ' WhereClauseReset or FlushData.
            Me._entity.Query.FlushAggregateParameters()

        End Sub

        Private _entity As BusinessEntity
        ''' <summary>
        ''' AggregateClauseReset does not clear _tearOff. The holder carries only its clause
        ''' reference, so reusing it after a reset is enough.
        ''' </summary>
        Private _tearOff As TearOffAggregateParameter
    End Class

#Region "SqlClientEntity Methods"

    ''' <summary>
    ''' This builds only the shape of the command: the procedure name and one parameter per
    ''' column. Through SourceColumn, the values are taken from each row at save time.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand

        ' A new SqlCommand is made on each call. No connection, transaction or timeout is set in
        ' this method.
        Dim cmd As SqlCommand = New SqlCommand

        ' CommandType.StoredProcedure makes SqlClient treat CommandText as a procedure name and
        ' pass the parameters by name. With CommandType.Text, the bracketed name would instead be
        ' sent as a statement.
        cmd.CommandType = CommandType.StoredProcedure
        ' The name follows the same prefix-and-brackets pattern as the load methods, with Insert
        ' as its fixed suffix.
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLPRODUCTOSNInsert]"

        ' Insert and Update share CreateParameters, so both procedures must accept all 39
        ' parameters under these exact names. SqlClient passes stored procedure parameters by
        ' name. The order in CreateParameters need not match the procedure's declaration. A
        ' parameter the procedure does not declare makes the call fail.
        CreateParameters(cmd)

        ' The returned command carries no values yet. Each parameter's SourceColumn and
        ' SourceVersion say where its value is read from when a row is saved.
        Return cmd

    End Function

    ''' <summary>
    ''' Every value is read from the Current row version, including REFERENCIA. The update
    ''' procedure therefore receives the edited key value, not the one the row was loaded with.
    ''' When REFERENCIA is changed on a loaded row and saved, only the new value reaches the
    ''' procedure.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand

        ' Update builds its command the same way as Insert and differs only in the procedure
        ' suffix. A change to CreateParameters therefore changes both commands at once.
        Dim cmd As SqlCommand = New SqlCommand

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLPRODUCTOSNUpdate]"

        CreateParameters(cmd)

        Return cmd

    End Function

    ''' <summary>
    ''' Only REFERENCIA is passed to the delete procedure, taken from the row's Current version.
    ''' No other column takes part in the call.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As IDbCommand

        ' The delete command is built here rather than through CreateParameters, because it
        ' carries only the key.
        Dim cmd As SqlCommand = New SqlCommand

        cmd.CommandType = CommandType.StoredProcedure
        ' Only the Delete suffix differs from the other procedure names. The prefix and the
        ' brackets are built the same way.
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLPRODUCTOSNDelete]"

        Dim p As SqlParameter
        ' Parameters.REFERENCIA creates a fresh instance here too, so this delete command shares
        ' no parameter object with the insert, update or load calls.
        p = cmd.Parameters.Add(Parameters.REFERENCIA)
        ' SourceColumn names the REFERENCIA column of the DataTable, so the key comes from the row
        ' being deleted rather than from a value set directly on this command.
        p.SourceColumn = ColumnNames.REFERENCIA
        p.SourceVersion = DataRowVersion.Current

        Return cmd
    End Function

    ''' <summary>
    ''' This method adds the 39 column parameters, each a new instance from Parameters, so the
    ''' insert and update commands never share one. SourceColumn ties each parameter to its
    ''' DataTable column, and the Current version takes the row's present value. Direction is
    ''' never set, so every parameter stays Input. Nothing a procedure computes flows back into
    ''' the row through these parameters.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)

        ' One local variable is reused for each parameter in turn. After each Add, p refers to the
        ' instance just placed in cmd.Parameters, and the two assignments that follow configure
        ' that instance.
        Dim p As SqlParameter
        ' REFERENCIA is added first, like every other column here, with the Current row value.
        ' Binding is by name, so its position has no effect on the call.
        p = cmd.Parameters.Add(Parameters.REFERENCIA)
        p.SourceColumn = ColumnNames.REFERENCIA
        p.SourceVersion = DataRowVersion.Current

        ' Each block has the same three steps: add a new parameter, name its source column, and
        ' pick the Current row version. A column left out here is not sent by insert or update,
        ' and a procedure that requires it fails when called.
        p = cmd.Parameters.Add(Parameters.NOMBRE)
        p.SourceColumn = ColumnNames.NOMBRE
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.TIPO)
        p.SourceColumn = ColumnNames.TIPO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.SUBGRUPO)
        p.SourceColumn = ColumnNames.SUBGRUPO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
        p.SourceColumn = ColumnNames.UNIDADMEDIDA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.REFERENCIAPROVEEDOR)
        p.SourceColumn = ColumnNames.REFERENCIAPROVEEDOR
        p.SourceVersion = DataRowVersion.Current

        ' STOCKMAXIMO and STOCKMINIMO are added as two separate parameters with no check between
        ' them. The row's values go out as they stand.
        p = cmd.Parameters.Add(Parameters.STOCKMAXIMO)
        p.SourceColumn = ColumnNames.STOCKMAXIMO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.STOCKMINIMO)
        p.SourceColumn = ColumnNames.STOCKMINIMO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.PRECIOBASE)
        p.SourceColumn = ColumnNames.PRECIOBASE
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.PRECIOVENTA1)
        p.SourceColumn = ColumnNames.PRECIOVENTA1
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.PRECIOVENTA2)
        p.SourceColumn = ColumnNames.PRECIOVENTA2
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.PRECIOVENTA3)
        p.SourceColumn = ColumnNames.PRECIOVENTA3
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.UBICACION)
        p.SourceColumn = ColumnNames.UBICACION
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NUEVOPBV)
        p.SourceColumn = ColumnNames.NUEVOPBV
        p.SourceVersion = DataRowVersion.Current

        ' The date goes out as SqlDbType.DateTime. A row holding a date outside that type's
        ' range makes the whole insert or update fail, not just this column.
        p = cmd.Parameters.Add(Parameters.FECHAPBV)
        p.SourceColumn = ColumnNames.FECHAPBV
        p.SourceVersion = DataRowVersion.Current

        ' GRUPO, DEPARTAMENTO and SUBGRUPO each use width 6. SUBGRUPO is added earlier in this
        ' method, but the position has no effect, because binding is by name.
        p = cmd.Parameters.Add(Parameters.GRUPO)
        p.SourceColumn = ColumnNames.GRUPO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DEPARTAMENTO)
        p.SourceColumn = ColumnNames.DEPARTAMENTO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CCOSTOS)
        p.SourceColumn = ColumnNames.CCOSTOS
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.REFERENCIABASE)
        p.SourceColumn = ColumnNames.REFERENCIABASE
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.EQUIVALENCIABASE)
        p.SourceColumn = ColumnNames.EQUIVALENCIABASE
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NORMAIFI)
        p.SourceColumn = ColumnNames.NORMAIFI
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CODIGOBARRAS)
        p.SourceColumn = ColumnNames.CODIGOBARRAS
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.BODEGA)
        p.SourceColumn = ColumnNames.BODEGA
        p.SourceVersion = DataRowVersion.Current

        ' ENSAMBLADO and TIPOCOSTEO are the Int parameters in this stretch. TIPO comes near the
        ' start and PONDERADO comes last, in the same order as in Parameters.
        p = cmd.Parameters.Add(Parameters.ENSAMBLADO)
        p.SourceColumn = ColumnNames.ENSAMBLADO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.TIPOCOSTEO)
        p.SourceColumn = ColumnNames.TIPOCOSTEO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.FACTOR)
        p.SourceColumn = ColumnNames.FACTOR
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.COLOR)
        p.SourceColumn = ColumnNames.COLOR
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.SKU)
        p.SourceColumn = ColumnNames.SKU
        p.SourceVersion = DataRowVersion.Current

        ' The seven long text parameters each send at most 4000 characters. A longer value in
        ' the row is cut when this command runs.
        p = cmd.Parameters.Add(Parameters.COLECCION)
        p.SourceColumn = ColumnNames.COLECCION
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.TALLAS)
        p.SourceColumn = ColumnNames.TALLAS
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ESTAMPADO)
        p.SourceColumn = ColumnNames.ESTAMPADO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.FORNITURA)
        p.SourceColumn = ColumnNames.FORNITURA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.BORDADO)
        p.SourceColumn = ColumnNames.BORDADO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.HILO)
        p.SourceColumn = ColumnNames.HILO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.FOTO)
        p.SourceColumn = ColumnNames.FOTO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DIBUJOPLANO)
        p.SourceColumn = ColumnNames.DIBUJOPLANO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.OBSERVACIONES)
        p.SourceColumn = ColumnNames.OBSERVACIONES
        p.SourceVersion = DataRowVersion.Current

        ' LINEA returns to width 20 after the long text block. Its position after the width-4000
        ' parameters has no effect on binding.
        p = cmd.Parameters.Add(Parameters.LINEA)
        p.SourceColumn = ColumnNames.LINEA
        p.SourceVersion = DataRowVersion.Current

        ' PONDERADO closes the list, which gives 39 parameters in all, one for each constant in
        ' ColumnNames. A new column needs a block here, or insert and update do not send it.
        p = cmd.Parameters.Add(Parameters.PONDERADO)
        p.SourceColumn = ColumnNames.PONDERADO
        p.SourceVersion = DataRowVersion.Current

    End Sub

#End Region

End Class
