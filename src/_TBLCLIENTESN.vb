Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Abstract base entity for the customer table TBLCLIENTESN. A derived class supplies the concrete
''' type, and every member here is overridable so that class can adjust it.
''' </summary>
Public MustInherit Class _TBLCLIENTESN
	Inherits SqlClientEntity

	''' <summary>
	''' Dynamic queries and row mapping both target the same table name. Changing only one would
	''' query one source and map rows against another.
	''' </summary>
	Public Sub New()
		' The base constructor body runs before any derived constructor body, so a derived class
		' that assigns QuerySource in its own constructor replaces this value. The later
		' MappingName line then still holds the old name unless the derived class changes that
		' too.
		Me.QuerySource = "TBLCLIENTESN"
		' This is the same literal as QuerySource. Both are plain strings, so renaming the table
		' means editing both, and the stored procedure names built elsewhere from
		' "proc_TBLCLIENTESN...".
		Me.MappingName = "TBLCLIENTESN"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds WHERE conditions for dynamic queries on the owning entity. A column property
    ''' registers its condition in the entity's Query the first time it is read, not when a value is
    ''' assigned.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The constructor only stores the entity and adds nothing to its Query. A clause can be
        ''' created, for example through the outer Where property, without changing the query until
        ''' a column property is read.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' One tear-off instance per clause is enough because it holds no per-column state. Only
        ''' its property reads add parameters.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                ' The tear-off is built on first need. That can be a direct TearOff read or the
                ' first read of any cached column property such as NIT, which goes through
                ' TearOff.
                If _tearOff Is Nothing Then
                    ' The tear-off is handed this clause rather than the entity. It reaches the
                    ' Query through _clause._entity, which works because a nested class may read
                    ' the private fields of the class that contains it.
                    _tearOff = New TearOffWhereParameter(Me)
                End If
                ' The same tear-off is returned for the life of this clause. WhereClauseReset
                ' clears only the per-column caches and the query list, not _tearOff, so the
                ' tear-off survives a reset. It goes away only when FlushData drops the whole
                ' clause.
                Return _tearOff
            End Get
        End Property

#Region "TearOff's"
		''' <summary>
		''' Unlike the cached properties on WhereClause, every read of a property here builds and
		''' registers a new parameter. Reading NIT twice adds two NIT conditions.
		''' </summary>
		Public class TearOffWhereParameter

  			''' <summary>
  			''' The clause reference is the tear-off's only state. Every property below reaches the
  			''' shared Query through it, so the tear-off must not outlive the clause's entity in a
  			''' way that matters to the caller.
  			''' </summary>
  			Public Sub New(ByVal clause As WhereClause)
  				Me._clause = clause
  			End Sub
	
		
			''' <summary>
			''' NIT conditions pair the column name "NIT" with a fresh VarChar(20) SqlParameter from
			''' Parameters.NIT. The NIT property on WhereClause uses this one internally for its
			''' first read.
			''' </summary>
			Public ReadOnly Property NIT() As WhereParameter
				Get
					' The operand starts as Equal. The caller sets the value, and can change the
					' operand, on the returned object after it is already in the query.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NIT, Parameters.NIT, WhereParameter.Operand.Equal)
					' Registration happens inside the getter, before the caller has set any value.
					' A bare read such as "Dim w = clause.TearOff.NIT" therefore leaves a
					' condition in the query until FlushWhereParameters or FlushData runs.
					Me._clause._entity.Query.AddWhereParemeter(where)
					' The object returned is the one just passed to AddWhereParemeter. The caller
					' configures the same instance that the Query now holds, rather than a second
					' one.
					Return where
				End Get
			End Property

			''' <summary>
			''' This pairs the ZONA column with a new VarChar(3) parameter. Reading ZONA twice here,
			''' for example to test two zones, yields two separate WhereParameter objects, each with
			''' its own SqlParameter, so neither overwrites the other.
			''' </summary>
			Public ReadOnly Property ZONA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' This uses the VarChar(60) parameter for RAZONSOCIAL. Like every property in this
			''' class, it has no cache field, so nothing here prevents the same column from being
			''' registered many times.
			''' </summary>
			Public ReadOnly Property RAZONSOCIAL() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.RAZONSOCIAL, Parameters.RAZONSOCIAL, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' SEXO conditions carry a VarChar(1) parameter. Each read builds a new SqlParameter
			''' through Parameters.SEXO, so no parameter object is shared between conditions.
			''' </summary>
			Public ReadOnly Property SEXO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SEXO, Parameters.SEXO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' This builds a CONTACTO condition with a VarChar(30) parameter and registers it at
			''' once. The operand starts at Equal, as for every column here.
			''' </summary>
			Public ReadOnly Property CONTACTO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CONTACTO, Parameters.CONTACTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' DIRECCION is paired with a VarChar(40) parameter, wider than the 30 used for
			''' DIRECCIONENTREGA further down.
			''' </summary>
			Public ReadOnly Property DIRECCION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DIRECCION, Parameters.DIRECCION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' This builds a CIUDAD condition with a VarChar(30) parameter. CIUDADENTREGA uses only
			''' 18, so the two city columns do not share a width.
			''' </summary>
			Public ReadOnly Property CIUDAD() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CIUDAD, Parameters.CIUDAD, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' TELEFONOS uses a VarChar(4000) parameter. The condition is added to the query as
			''' soon as this getter returns.
			''' </summary>
			Public ReadOnly Property TELEFONOS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TELEFONOS, Parameters.TELEFONOS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' TELEFONOS2 has the same 4000 width as TELEFONOS. Each read creates and registers its
			''' own condition object.
			''' </summary>
			Public ReadOnly Property TELEFONOS2() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TELEFONOS2, Parameters.TELEFONOS2, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' FAX conditions use a VarChar(7) parameter. This is the narrowest phone-type field,
			''' against 4000 for the two TELEFONOS columns.
			''' </summary>
			Public ReadOnly Property FAX() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FAX, Parameters.FAX, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' EMAIL is paired with VarChar(60), the same width as RAZONSOCIAL.
			''' </summary>
			Public ReadOnly Property EMAIL() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.EMAIL, Parameters.EMAIL, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' PLAZOCREDITO is an Int column, so its parameter comes from Parameters.PLAZOCREDITO
			''' with Size 0. The getter otherwise follows the string columns exactly.
			''' </summary>
			Public ReadOnly Property PLAZOCREDITO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PLAZOCREDITO, Parameters.PLAZOCREDITO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' CUPOASIGNADO conditions use a Decimal parameter with no precision or scale set in
			''' this code.
			''' </summary>
			Public ReadOnly Property CUPOASIGNADO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CUPOASIGNADO, Parameters.CUPOASIGNADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' PRECIOVENTA conditions use an Int parameter, matching the Integer typed property
			''' further down.
			''' </summary>
			Public ReadOnly Property PRECIOVENTA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PRECIOVENTA, Parameters.PRECIOVENTA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' DESCUENTO is one of the four Decimal columns, alongside CUPOASIGNADO, CLASIFICACION
			''' and TIPOCLIENTE.
			''' </summary>
			Public ReadOnly Property DESCUENTO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' ACTIVO conditions carry an Int parameter. Filtering on it compares integers,
			''' whatever values the column holds.
			''' </summary>
			Public ReadOnly Property ACTIVO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ACTIVO, Parameters.ACTIVO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' VENDEDOR is a VarChar(4) column. Its condition is registered on read, like every
			''' other column here.
			''' </summary>
			Public ReadOnly Property VENDEDOR() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VENDEDOR, Parameters.VENDEDOR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' GRANCONTRIBUYENTE is an Int column. A new condition and a new SqlParameter are made
			''' on each read.
			''' </summary>
			Public ReadOnly Property GRANCONTRIBUYENTE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.GRANCONTRIBUYENTE, Parameters.GRANCONTRIBUYENTE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' RETENEDORFUENTE follows the same Int pattern as GRANCONTRIBUYENTE and RETENEDORICA.
			''' </summary>
			Public ReadOnly Property RETENEDORFUENTE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.RETENEDORFUENTE, Parameters.RETENEDORFUENTE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' RETENEDORICA builds an Int-typed condition with the default Equal operand.
			''' </summary>
			Public ReadOnly Property RETENEDORICA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.RETENEDORICA, Parameters.RETENEDORICA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' CUENTACONTABLE uses VarChar(20), the same width as NIT and PAIS.
			''' </summary>
			Public ReadOnly Property CUENTACONTABLE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CUENTACONTABLE, Parameters.CUENTACONTABLE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' REGIMENCOMUN and REGIMENSIMPLIFICADO are both Int columns, each with its own
			''' property and parameter.
			''' </summary>
			Public ReadOnly Property REGIMENCOMUN() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.REGIMENCOMUN, Parameters.REGIMENCOMUN, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' REGIMENSIMPLIFICADO is a separate column from SIMPLIFICADO further down. Each has
			''' its own name constant and parameter.
			''' </summary>
			Public ReadOnly Property REGIMENSIMPLIFICADO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.REGIMENSIMPLIFICADO, Parameters.REGIMENSIMPLIFICADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' DIRECCIONENTREGA is paired with VarChar(30), ten characters narrower than DIRECCION.
			''' </summary>
			Public ReadOnly Property DIRECCIONENTREGA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DIRECCIONENTREGA, Parameters.DIRECCIONENTREGA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' CLASIFICACION is Decimal, although some similar code columns here, such as
			''' CATEGORIA, are short VarChar.
			''' </summary>
			Public ReadOnly Property CLASIFICACION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CLASIFICACION, Parameters.CLASIFICACION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' OBSERVACIONES uses VarChar(78). Its condition is built and registered the same way
			''' as the other text columns.
			''' </summary>
			Public ReadOnly Property OBSERVACIONES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' PAIS uses VarChar(20). A new condition is added to the query on every read.
			''' </summary>
			Public ReadOnly Property PAIS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PAIS, Parameters.PAIS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' TIPOCLIENTE is a Decimal column. Its condition therefore carries a Decimal
			''' parameter, not Int.
			''' </summary>
			Public ReadOnly Property TIPOCLIENTE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TIPOCLIENTE, Parameters.TIPOCLIENTE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' LOCALIZACION is one of several VarChar(5) columns, along with PERSONA, SECTOR,
			''' CODIGOCIUDAD and CATEGORIA.
			''' </summary>
			Public ReadOnly Property LOCALIZACION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.LOCALIZACION, Parameters.LOCALIZACION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' PERSONA uses VarChar(5), the same width as LOCALIZACION.
			''' </summary>
			Public ReadOnly Property PERSONA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PERSONA, Parameters.PERSONA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' SECTOR uses VarChar(5) as well, and its condition starts with the Equal operand.
			''' </summary>
			Public ReadOnly Property SECTOR() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SECTOR, Parameters.SECTOR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' FECHANACIMIENTO conditions carry a DateTime parameter. To filter a date range, read
			''' this property twice and change the operand of each returned object, since every read
			''' gives a new one.
			''' </summary>
			Public ReadOnly Property FECHANACIMIENTO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHANACIMIENTO, Parameters.FECHANACIMIENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' CODIGOCIUDAD uses VarChar(5), while NOMBRECIUDAD and CIUDAD use 30.
			''' </summary>
			Public ReadOnly Property CODIGOCIUDAD() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGOCIUDAD, Parameters.CODIGOCIUDAD, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' CATEGORIA uses VarChar(5). The condition is registered before the getter returns it.
			''' </summary>
			Public ReadOnly Property CATEGORIA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CATEGORIA, Parameters.CATEGORIA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' CIUDADENTREGA uses VarChar(18), shorter than the 30 used for CIUDAD.
			''' </summary>
			Public ReadOnly Property CIUDADENTREGA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CIUDADENTREGA, Parameters.CIUDADENTREGA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' TIPODOCUMENTO is an Int column. Its condition uses the Int parameter from
			''' Parameters.TIPODOCUMENTO.
			''' </summary>
			Public ReadOnly Property TIPODOCUMENTO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TIPODOCUMENTO, Parameters.TIPODOCUMENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' APELLIDO1, APELLIDO2, NOMBRE1 and NOMBRE2 all use VarChar(30). Each has its own
			''' property, so each builds its own condition.
			''' </summary>
			Public ReadOnly Property APELLIDO1() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.APELLIDO1, Parameters.APELLIDO1, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' APELLIDO2 follows APELLIDO1 exactly, with its own column name and parameter.
			''' </summary>
			Public ReadOnly Property APELLIDO2() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.APELLIDO2, Parameters.APELLIDO2, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' NOMBRE1 conditions are built with VarChar(30) and registered on every read.
			''' </summary>
			Public ReadOnly Property NOMBRE1() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NOMBRE1, Parameters.NOMBRE1, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' NOMBRE2 conditions are built the same way as NOMBRE1.
			''' </summary>
			Public ReadOnly Property NOMBRE2() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NOMBRE2, Parameters.NOMBRE2, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' DV uses a VarChar(1) parameter, as SEXO does.
			''' </summary>
			Public ReadOnly Property DV() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DV, Parameters.DV, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' SIMPLIFICADO is an Int column and is distinct from REGIMENSIMPLIFICADO.
			''' </summary>
			Public ReadOnly Property SIMPLIFICADO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SIMPLIFICADO, Parameters.SIMPLIFICADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' AUTORETENEDOR builds an Int condition with the Equal operand.
			''' </summary>
			Public ReadOnly Property AUTORETENEDOR() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.AUTORETENEDOR, Parameters.AUTORETENEDOR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' DEPARTAMENTO conditions carry a VarChar(4000) parameter, the same width as the two
			''' TELEFONOS columns.
			''' </summary>
			Public ReadOnly Property DEPARTAMENTO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DEPARTAMENTO, Parameters.DEPARTAMENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' CODMEDIOSMAGNETICOS uses VarChar(20). Its condition is added to the query on each
			''' read.
			''' </summary>
			Public ReadOnly Property CODMEDIOSMAGNETICOS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CODMEDIOSMAGNETICOS, Parameters.CODMEDIOSMAGNETICOS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' NOMBRECIUDAD uses VarChar(30), separate from the five-character CODIGOCIUDAD.
			''' </summary>
			Public ReadOnly Property NOMBRECIUDAD() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NOMBRECIUDAD, Parameters.NOMBRECIUDAD, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' FECHACREACION is the second DateTime column. Its conditions carry a DateTime
			''' parameter, like FECHANACIMIENTO.
			''' </summary>
			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' CONTADO is the last column. An Int condition is built and registered here like the
			''' rest.
			''' </summary>
			Public ReadOnly Property CONTADO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CONTADO, Parameters.CONTADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' This is the owning clause, reached to get at its entity's Query when a parameter is
			''' registered.
			''' </summary>
			Private _clause as WhereClause
		End Class
#End Region

		''' <summary>
		''' The first read registers an Equal condition through TearOff, and later reads return that
		''' same object. A column therefore appears once per clause until WhereClauseReset. Use
		''' TearOff to filter the same column twice, for example as the two ends of a range.
		''' </summary>
		Public ReadOnly Property NIT() As WhereParameter 
			Get
				' The Nothing test is the whole cache. After the first read stores the tear-off
				' result, later reads skip the tear-off, so "Where.NIT.Value = x" followed by
				' "Where.NIT.Operator = y" configures one condition.
				If _NIT_W Is Nothing Then
					' Going through TearOff is what registers the condition in the entity's Query.
					' The field only remembers the object so that the registration is not
					' repeated.
					_NIT_W = TearOff.NIT
				End If
				' The cached object is returned even after its value has been set. Assigning a
				' second value through this property replaces the first instead of adding another
				' condition.
				Return _NIT_W
			End Get
		End Property

		''' <summary>
		''' The first read registers one ZONA condition. Later reads return it until
		''' WhereClauseReset sets _ZONA_W back to Nothing.
		''' </summary>
		Public ReadOnly Property ZONA() As WhereParameter 
			Get
				' If _ZONA_W is still Nothing, no ZONA condition has been made through this cached
				' path since the clause was created or last reset.
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
			End Get
		End Property

		''' <summary>
		''' The cache works the same way for RAZONSOCIAL. One condition is made on the first read,
		''' and the field holds it afterwards.
		''' </summary>
		Public ReadOnly Property RAZONSOCIAL() As WhereParameter 
			Get
				If _RAZONSOCIAL_W Is Nothing Then
					_RAZONSOCIAL_W = TearOff.RAZONSOCIAL
				End If
				Return _RAZONSOCIAL_W
			End Get
		End Property

		''' <summary>
		''' For SEXO, a first read registers the VarChar(1) condition, and repeat reads hand back
		''' that object.
		''' </summary>
		Public ReadOnly Property SEXO() As WhereParameter 
			Get
				If _SEXO_W Is Nothing Then
					_SEXO_W = TearOff.SEXO
				End If
				Return _SEXO_W
			End Get
		End Property

		''' <summary>
		''' The CONTACTO condition is created once and then reused from _CONTACTO_W.
		''' </summary>
		Public ReadOnly Property CONTACTO() As WhereParameter 
			Get
				If _CONTACTO_W Is Nothing Then
					_CONTACTO_W = TearOff.CONTACTO
				End If
				Return _CONTACTO_W
			End Get
		End Property

		''' <summary>
		''' DIRECCION is cached in _DIRECCION_W. Any TearOff.DIRECCION reads made beside it add
		''' further, independent conditions.
		''' </summary>
		Public ReadOnly Property DIRECCION() As WhereParameter 
			Get
				If _DIRECCION_W Is Nothing Then
					_DIRECCION_W = TearOff.DIRECCION
				End If
				Return _DIRECCION_W
			End Get
		End Property

		''' <summary>
		''' CIUDAD is created through TearOff on first access and reused after that.
		''' </summary>
		Public ReadOnly Property CIUDAD() As WhereParameter 
			Get
				If _CIUDAD_W Is Nothing Then
					_CIUDAD_W = TearOff.CIUDAD
				End If
				Return _CIUDAD_W
			End Get
		End Property

		''' <summary>
		''' TELEFONOS has one cached condition per clause, filled by the first read.
		''' </summary>
		Public ReadOnly Property TELEFONOS() As WhereParameter 
			Get
				If _TELEFONOS_W Is Nothing Then
					_TELEFONOS_W = TearOff.TELEFONOS
				End If
				Return _TELEFONOS_W
			End Get
		End Property

		''' <summary>
		''' TELEFONOS2 is cached separately from TELEFONOS. Filtering both columns adds two
		''' conditions.
		''' </summary>
		Public ReadOnly Property TELEFONOS2() As WhereParameter 
			Get
				If _TELEFONOS2_W Is Nothing Then
					_TELEFONOS2_W = TearOff.TELEFONOS2
				End If
				Return _TELEFONOS2_W
			End Get
		End Property

		''' <summary>
		''' The FAX condition is created once per clause until a reset.
		''' </summary>
		Public ReadOnly Property FAX() As WhereParameter 
			Get
				If _FAX_W Is Nothing Then
					_FAX_W = TearOff.FAX
				End If
				Return _FAX_W
			End Get
		End Property

		''' <summary>
		''' EMAIL is cached in _EMAIL_W. Clearing that field alone would make the next read register
		''' a second EMAIL condition, which is why WhereClauseReset also flushes the query.
		''' </summary>
		Public ReadOnly Property EMAIL() As WhereParameter 
			Get
				If _EMAIL_W Is Nothing Then
					_EMAIL_W = TearOff.EMAIL
				End If
				Return _EMAIL_W
			End Get
		End Property

		''' <summary>
		''' The first read registers the Int condition for PLAZOCREDITO, and later reads return it.
		''' </summary>
		Public ReadOnly Property PLAZOCREDITO() As WhereParameter 
			Get
				If _PLAZOCREDITO_W Is Nothing Then
					_PLAZOCREDITO_W = TearOff.PLAZOCREDITO
				End If
				Return _PLAZOCREDITO_W
			End Get
		End Property

		''' <summary>
		''' CUPOASIGNADO is cached the same way, with a Decimal parameter underneath.
		''' </summary>
		Public ReadOnly Property CUPOASIGNADO() As WhereParameter 
			Get
				If _CUPOASIGNADO_W Is Nothing Then
					_CUPOASIGNADO_W = TearOff.CUPOASIGNADO
				End If
				Return _CUPOASIGNADO_W
			End Get
		End Property

		''' <summary>
		''' PRECIOVENTA is registered on first access and reused from the field.
		''' </summary>
		Public ReadOnly Property PRECIOVENTA() As WhereParameter 
			Get
				If _PRECIOVENTA_W Is Nothing Then
					_PRECIOVENTA_W = TearOff.PRECIOVENTA
				End If
				Return _PRECIOVENTA_W
			End Get
		End Property

		''' <summary>
		''' DESCUENTO follows the same cache-on-first-read pattern.
		''' </summary>
		Public ReadOnly Property DESCUENTO() As WhereParameter 
			Get
				If _DESCUENTO_W Is Nothing Then
					_DESCUENTO_W = TearOff.DESCUENTO
				End If
				Return _DESCUENTO_W
			End Get
		End Property

		''' <summary>
		''' ACTIVO has one cached condition per clause. A second, independent ACTIVO test needs
		''' TearOff.ACTIVO.
		''' </summary>
		Public ReadOnly Property ACTIVO() As WhereParameter 
			Get
				If _ACTIVO_W Is Nothing Then
					_ACTIVO_W = TearOff.ACTIVO
				End If
				Return _ACTIVO_W
			End Get
		End Property

		''' <summary>
		''' VENDEDOR is cached on first read in _VENDEDOR_W.
		''' </summary>
		Public ReadOnly Property VENDEDOR() As WhereParameter 
			Get
				If _VENDEDOR_W Is Nothing Then
					_VENDEDOR_W = TearOff.VENDEDOR
				End If
				Return _VENDEDOR_W
			End Get
		End Property

		''' <summary>
		''' GRANCONTRIBUYENTE is registered once, then returned from the cache.
		''' </summary>
		Public ReadOnly Property GRANCONTRIBUYENTE() As WhereParameter 
			Get
				If _GRANCONTRIBUYENTE_W Is Nothing Then
					_GRANCONTRIBUYENTE_W = TearOff.GRANCONTRIBUYENTE
				End If
				Return _GRANCONTRIBUYENTE_W
			End Get
		End Property

		''' <summary>
		''' RETENEDORFUENTE is cached in its own field, which is cleared only by WhereClauseReset or
		''' by replacing the clause.
		''' </summary>
		Public ReadOnly Property RETENEDORFUENTE() As WhereParameter 
			Get
				If _RETENEDORFUENTE_W Is Nothing Then
					_RETENEDORFUENTE_W = TearOff.RETENEDORFUENTE
				End If
				Return _RETENEDORFUENTE_W
			End Get
		End Property

		''' <summary>
		''' RETENEDORICA follows the same lazy pattern.
		''' </summary>
		Public ReadOnly Property RETENEDORICA() As WhereParameter 
			Get
				If _RETENEDORICA_W Is Nothing Then
					_RETENEDORICA_W = TearOff.RETENEDORICA
				End If
				Return _RETENEDORICA_W
			End Get
		End Property

		''' <summary>
		''' CUENTACONTABLE is created through TearOff on first read.
		''' </summary>
		Public ReadOnly Property CUENTACONTABLE() As WhereParameter 
			Get
				If _CUENTACONTABLE_W Is Nothing Then
					_CUENTACONTABLE_W = TearOff.CUENTACONTABLE
				End If
				Return _CUENTACONTABLE_W
			End Get
		End Property

		''' <summary>
		''' REGIMENCOMUN is cached until reset.
		''' </summary>
		Public ReadOnly Property REGIMENCOMUN() As WhereParameter 
			Get
				If _REGIMENCOMUN_W Is Nothing Then
					_REGIMENCOMUN_W = TearOff.REGIMENCOMUN
				End If
				Return _REGIMENCOMUN_W
			End Get
		End Property

		''' <summary>
		''' REGIMENSIMPLIFICADO is cached in its own field, separate from SIMPLIFICADO.
		''' </summary>
		Public ReadOnly Property REGIMENSIMPLIFICADO() As WhereParameter 
			Get
				If _REGIMENSIMPLIFICADO_W Is Nothing Then
					_REGIMENSIMPLIFICADO_W = TearOff.REGIMENSIMPLIFICADO
				End If
				Return _REGIMENSIMPLIFICADO_W
			End Get
		End Property

		''' <summary>
		''' The DIRECCIONENTREGA condition is created once and reused.
		''' </summary>
		Public ReadOnly Property DIRECCIONENTREGA() As WhereParameter 
			Get
				If _DIRECCIONENTREGA_W Is Nothing Then
					_DIRECCIONENTREGA_W = TearOff.DIRECCIONENTREGA
				End If
				Return _DIRECCIONENTREGA_W
			End Get
		End Property

		''' <summary>
		''' CLASIFICACION is cached after the first read.
		''' </summary>
		Public ReadOnly Property CLASIFICACION() As WhereParameter 
			Get
				If _CLASIFICACION_W Is Nothing Then
					_CLASIFICACION_W = TearOff.CLASIFICACION
				End If
				Return _CLASIFICACION_W
			End Get
		End Property

		''' <summary>
		''' The OBSERVACIONES condition is registered on first access and reused afterwards.
		''' </summary>
		Public ReadOnly Property OBSERVACIONES() As WhereParameter 
			Get
				If _OBSERVACIONES_W Is Nothing Then
					_OBSERVACIONES_W = TearOff.OBSERVACIONES
				End If
				Return _OBSERVACIONES_W
			End Get
		End Property

		''' <summary>
		''' PAIS is cached in _PAIS_W.
		''' </summary>
		Public ReadOnly Property PAIS() As WhereParameter 
			Get
				If _PAIS_W Is Nothing Then
					_PAIS_W = TearOff.PAIS
				End If
				Return _PAIS_W
			End Get
		End Property

		''' <summary>
		''' TIPOCLIENTE is cached on first read.
		''' </summary>
		Public ReadOnly Property TIPOCLIENTE() As WhereParameter 
			Get
				If _TIPOCLIENTE_W Is Nothing Then
					_TIPOCLIENTE_W = TearOff.TIPOCLIENTE
				End If
				Return _TIPOCLIENTE_W
			End Get
		End Property

		''' <summary>
		''' LOCALIZACION is registered once per clause.
		''' </summary>
		Public ReadOnly Property LOCALIZACION() As WhereParameter 
			Get
				If _LOCALIZACION_W Is Nothing Then
					_LOCALIZACION_W = TearOff.LOCALIZACION
				End If
				Return _LOCALIZACION_W
			End Get
		End Property

		''' <summary>
		''' PERSONA is cached in its own field.
		''' </summary>
		Public ReadOnly Property PERSONA() As WhereParameter 
			Get
				If _PERSONA_W Is Nothing Then
					_PERSONA_W = TearOff.PERSONA
				End If
				Return _PERSONA_W
			End Get
		End Property

		''' <summary>
		''' SECTOR is created once and then reused.
		''' </summary>
		Public ReadOnly Property SECTOR() As WhereParameter 
			Get
				If _SECTOR_W Is Nothing Then
					_SECTOR_W = TearOff.SECTOR
				End If
				Return _SECTOR_W
			End Get
		End Property

		''' <summary>
		''' FECHANACIMIENTO has a single cached condition, so a range on this column needs TearOff
		''' for at least one of its ends.
		''' </summary>
		Public ReadOnly Property FECHANACIMIENTO() As WhereParameter 
			Get
				If _FECHANACIMIENTO_W Is Nothing Then
					_FECHANACIMIENTO_W = TearOff.FECHANACIMIENTO
				End If
				Return _FECHANACIMIENTO_W
			End Get
		End Property

		''' <summary>
		''' CODIGOCIUDAD is cached on first read.
		''' </summary>
		Public ReadOnly Property CODIGOCIUDAD() As WhereParameter 
			Get
				If _CODIGOCIUDAD_W Is Nothing Then
					_CODIGOCIUDAD_W = TearOff.CODIGOCIUDAD
				End If
				Return _CODIGOCIUDAD_W
			End Get
		End Property

		''' <summary>
		''' CATEGORIA is cached until WhereClauseReset.
		''' </summary>
		Public ReadOnly Property CATEGORIA() As WhereParameter 
			Get
				If _CATEGORIA_W Is Nothing Then
					_CATEGORIA_W = TearOff.CATEGORIA
				End If
				Return _CATEGORIA_W
			End Get
		End Property

		''' <summary>
		''' CIUDADENTREGA is created once per clause.
		''' </summary>
		Public ReadOnly Property CIUDADENTREGA() As WhereParameter 
			Get
				If _CIUDADENTREGA_W Is Nothing Then
					_CIUDADENTREGA_W = TearOff.CIUDADENTREGA
				End If
				Return _CIUDADENTREGA_W
			End Get
		End Property

		''' <summary>
		''' The TIPODOCUMENTO condition is cached after the first access.
		''' </summary>
		Public ReadOnly Property TIPODOCUMENTO() As WhereParameter 
			Get
				If _TIPODOCUMENTO_W Is Nothing Then
					_TIPODOCUMENTO_W = TearOff.TIPODOCUMENTO
				End If
				Return _TIPODOCUMENTO_W
			End Get
		End Property

		''' <summary>
		''' APELLIDO1 is cached in _APELLIDO1_W.
		''' </summary>
		Public ReadOnly Property APELLIDO1() As WhereParameter 
			Get
				If _APELLIDO1_W Is Nothing Then
					_APELLIDO1_W = TearOff.APELLIDO1
				End If
				Return _APELLIDO1_W
			End Get
		End Property

		''' <summary>
		''' APELLIDO2 is cached separately from APELLIDO1.
		''' </summary>
		Public ReadOnly Property APELLIDO2() As WhereParameter 
			Get
				If _APELLIDO2_W Is Nothing Then
					_APELLIDO2_W = TearOff.APELLIDO2
				End If
				Return _APELLIDO2_W
			End Get
		End Property

		''' <summary>
		''' NOMBRE1 is registered once, then reused.
		''' </summary>
		Public ReadOnly Property NOMBRE1() As WhereParameter 
			Get
				If _NOMBRE1_W Is Nothing Then
					_NOMBRE1_W = TearOff.NOMBRE1
				End If
				Return _NOMBRE1_W
			End Get
		End Property

		''' <summary>
		''' NOMBRE2 follows NOMBRE1.
		''' </summary>
		Public ReadOnly Property NOMBRE2() As WhereParameter 
			Get
				If _NOMBRE2_W Is Nothing Then
					_NOMBRE2_W = TearOff.NOMBRE2
				End If
				Return _NOMBRE2_W
			End Get
		End Property

		''' <summary>
		''' DV is cached on first read.
		''' </summary>
		Public ReadOnly Property DV() As WhereParameter 
			Get
				If _DV_W Is Nothing Then
					_DV_W = TearOff.DV
				End If
				Return _DV_W
			End Get
		End Property

		''' <summary>
		''' SIMPLIFICADO is cached in its own field.
		''' </summary>
		Public ReadOnly Property SIMPLIFICADO() As WhereParameter 
			Get
				If _SIMPLIFICADO_W Is Nothing Then
					_SIMPLIFICADO_W = TearOff.SIMPLIFICADO
				End If
				Return _SIMPLIFICADO_W
			End Get
		End Property

		''' <summary>
		''' AUTORETENEDOR is created once per clause.
		''' </summary>
		Public ReadOnly Property AUTORETENEDOR() As WhereParameter 
			Get
				If _AUTORETENEDOR_W Is Nothing Then
					_AUTORETENEDOR_W = TearOff.AUTORETENEDOR
				End If
				Return _AUTORETENEDOR_W
			End Get
		End Property

		''' <summary>
		''' The DEPARTAMENTO condition is cached until reset.
		''' </summary>
		Public ReadOnly Property DEPARTAMENTO() As WhereParameter 
			Get
				If _DEPARTAMENTO_W Is Nothing Then
					_DEPARTAMENTO_W = TearOff.DEPARTAMENTO
				End If
				Return _DEPARTAMENTO_W
			End Get
		End Property

		''' <summary>
		''' CODMEDIOSMAGNETICOS is cached after the first access.
		''' </summary>
		Public ReadOnly Property CODMEDIOSMAGNETICOS() As WhereParameter 
			Get
				If _CODMEDIOSMAGNETICOS_W Is Nothing Then
					_CODMEDIOSMAGNETICOS_W = TearOff.CODMEDIOSMAGNETICOS
				End If
				Return _CODMEDIOSMAGNETICOS_W
			End Get
		End Property

		''' <summary>
		''' NOMBRECIUDAD is cached on first read.
		''' </summary>
		Public ReadOnly Property NOMBRECIUDAD() As WhereParameter 
			Get
				If _NOMBRECIUDAD_W Is Nothing Then
					_NOMBRECIUDAD_W = TearOff.NOMBRECIUDAD
				End If
				Return _NOMBRECIUDAD_W
			End Get
		End Property

		''' <summary>
		''' FECHACREACION has one cached condition, like FECHANACIMIENTO.
		''' </summary>
		Public ReadOnly Property FECHACREACION() As WhereParameter 
			Get
				If _FECHACREACION_W Is Nothing Then
					_FECHACREACION_W = TearOff.FECHACREACION
				End If
				Return _FECHACREACION_W
			End Get
		End Property

		''' <summary>
		''' CONTADO is the last cached property. It follows the same Nothing check.
		''' </summary>
		Public ReadOnly Property CONTADO() As WhereParameter 
			Get
				If _CONTADO_W Is Nothing Then
					_CONTADO_W = TearOff.CONTADO
				End If
				Return _CONTADO_W
			End Get
		End Property

		''' <summary>
		''' Each field below starts as Nothing and is filled only by its property's first read. A
		''' non-Nothing field means that column's cached condition is already in the Query.
		''' </summary>
		Private _NIT_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing
		Private _RAZONSOCIAL_W As WhereParameter = Nothing
		Private _SEXO_W As WhereParameter = Nothing
		Private _CONTACTO_W As WhereParameter = Nothing
		Private _DIRECCION_W As WhereParameter = Nothing
		Private _CIUDAD_W As WhereParameter = Nothing
		Private _TELEFONOS_W As WhereParameter = Nothing
		Private _TELEFONOS2_W As WhereParameter = Nothing
		Private _FAX_W As WhereParameter = Nothing
		Private _EMAIL_W As WhereParameter = Nothing
		Private _PLAZOCREDITO_W As WhereParameter = Nothing
		Private _CUPOASIGNADO_W As WhereParameter = Nothing
		Private _PRECIOVENTA_W As WhereParameter = Nothing
		Private _DESCUENTO_W As WhereParameter = Nothing
		Private _ACTIVO_W As WhereParameter = Nothing
		Private _VENDEDOR_W As WhereParameter = Nothing
		Private _GRANCONTRIBUYENTE_W As WhereParameter = Nothing
		Private _RETENEDORFUENTE_W As WhereParameter = Nothing
		Private _RETENEDORICA_W As WhereParameter = Nothing
		Private _CUENTACONTABLE_W As WhereParameter = Nothing
		Private _REGIMENCOMUN_W As WhereParameter = Nothing
		Private _REGIMENSIMPLIFICADO_W As WhereParameter = Nothing
		Private _DIRECCIONENTREGA_W As WhereParameter = Nothing
		Private _CLASIFICACION_W As WhereParameter = Nothing
		Private _OBSERVACIONES_W As WhereParameter = Nothing
		Private _PAIS_W As WhereParameter = Nothing
		Private _TIPOCLIENTE_W As WhereParameter = Nothing
		Private _LOCALIZACION_W As WhereParameter = Nothing
		Private _PERSONA_W As WhereParameter = Nothing
		Private _SECTOR_W As WhereParameter = Nothing
		Private _FECHANACIMIENTO_W As WhereParameter = Nothing
		Private _CODIGOCIUDAD_W As WhereParameter = Nothing
		Private _CATEGORIA_W As WhereParameter = Nothing
		Private _CIUDADENTREGA_W As WhereParameter = Nothing
		Private _TIPODOCUMENTO_W As WhereParameter = Nothing
		Private _APELLIDO1_W As WhereParameter = Nothing
		Private _APELLIDO2_W As WhereParameter = Nothing
		Private _NOMBRE1_W As WhereParameter = Nothing
		Private _NOMBRE2_W As WhereParameter = Nothing
		Private _DV_W As WhereParameter = Nothing
		Private _SIMPLIFICADO_W As WhereParameter = Nothing
		Private _AUTORETENEDOR_W As WhereParameter = Nothing
		Private _DEPARTAMENTO_W As WhereParameter = Nothing
		Private _CODMEDIOSMAGNETICOS_W As WhereParameter = Nothing
		Private _NOMBRECIUDAD_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		''' <summary>
		''' WhereClauseReset must name every field in this list. A field left out of the reset would
		''' keep returning a condition that the flush has removed from the query.
		''' </summary>
		Private _CONTADO_W As WhereParameter = Nothing

		''' <summary>
		''' Both steps are needed. Clearing the cached fields alone would leave the conditions
		''' registered in the entity's query. Flushing the query alone would leave cached objects
		''' that are no longer in the query, so later reads would hand back parameters whose values
		''' never reach the query.
		''' </summary>
		Public Sub WhereClauseReset()

		' The fields are cleared in the same order as they are declared. The order has no effect,
		' but keeping them aligned makes a missing column easy to spot.
		_NIT_W = Nothing
		_ZONA_W = Nothing
		_RAZONSOCIAL_W = Nothing
		_SEXO_W = Nothing
		_CONTACTO_W = Nothing
		_DIRECCION_W = Nothing
		_CIUDAD_W = Nothing
		_TELEFONOS_W = Nothing
		_TELEFONOS2_W = Nothing
		_FAX_W = Nothing
		_EMAIL_W = Nothing
		_PLAZOCREDITO_W = Nothing
		_CUPOASIGNADO_W = Nothing
		_PRECIOVENTA_W = Nothing
		_DESCUENTO_W = Nothing
		_ACTIVO_W = Nothing
		_VENDEDOR_W = Nothing
		_GRANCONTRIBUYENTE_W = Nothing
		_RETENEDORFUENTE_W = Nothing
		_RETENEDORICA_W = Nothing
		_CUENTACONTABLE_W = Nothing
		_REGIMENCOMUN_W = Nothing
		_REGIMENSIMPLIFICADO_W = Nothing
		_DIRECCIONENTREGA_W = Nothing
		_CLASIFICACION_W = Nothing
		_OBSERVACIONES_W = Nothing
		_PAIS_W = Nothing
		_TIPOCLIENTE_W = Nothing
		_LOCALIZACION_W = Nothing
		_PERSONA_W = Nothing
		_SECTOR_W = Nothing
		_FECHANACIMIENTO_W = Nothing
		_CODIGOCIUDAD_W = Nothing
		_CATEGORIA_W = Nothing
		_CIUDADENTREGA_W = Nothing
		_TIPODOCUMENTO_W = Nothing
		_APELLIDO1_W = Nothing
		_APELLIDO2_W = Nothing
		_NOMBRE1_W = Nothing
		_NOMBRE2_W = Nothing
		_DV_W = Nothing
		_SIMPLIFICADO_W = Nothing
		_AUTORETENEDOR_W = Nothing
		_DEPARTAMENTO_W = Nothing
		_CODMEDIOSMAGNETICOS_W = Nothing
		_NOMBRECIUDAD_W = Nothing
		_FECHACREACION_W = Nothing
		' This is the last cached field. The query flush runs right after, once every field is
		' Nothing.
		_CONTADO_W = Nothing
			' This runs after the fields are cleared, so the next property read registers a fresh
			' parameter in the now empty list.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' This is the entity whose Query receives every parameter created by this clause and its
		''' tear-off.
		''' </summary>
		Private _entity As BusinessEntity
		''' <summary>
		''' The tear-off holds a reference back to this clause and is never reset. It stays usable
		''' after WhereClauseReset because it keeps no per-column state.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
  End Class 
#End Region	


#Region "Aggregate Clause"
  ''' <summary>
  ''' Builds aggregate selections for the owning entity's Query. It uses the same caching rules as
  ''' WhereClause: one cached parameter per column until AggregateClauseReset, or a new one on every
  ''' TearOff read.
  ''' </summary>
  Public Class AggregateClause

        ''' <summary>
        ''' As with WhereClause, only the entity is stored here, and nothing is added to the Query
        ''' until a column property is read.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                ' The aggregate tear-off is created lazily on first use, either directly or
                ' through a cached column property.
                If _tearOff Is Nothing Then
                    ' Passing Me lets the tear-off reach this clause's private _entity and add
                    ' aggregate parameters to the same Query the WHERE side uses.
                    _tearOff = New TearOffAggregateParameter(Me)
                End If
                ' The same tear-off is returned on every call. AggregateClauseReset leaves it in
                ' place.
                Return _tearOff
            End Get
        End Property
  
        #Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' Every read adds a new aggregate parameter to the query. Reading the same column twice
        ''' selects it twice.
        ''' </summary>
        Public class TearOffAggregateParameter
        
	        ''' <summary>
	        ''' The tear-off keeps only the clause reference. Its properties hold no cache.
	        ''' </summary>
	        Public Sub New(ByVal clause As AggregateClause)
		        Me._clause = clause
	        End Sub
        		
        
	        ''' <summary>
	        ''' AggregateParameter takes the column name and a fresh SqlParameter from Parameters.
	        ''' For NIT that is VarChar(20).
	        ''' </summary>
	        Public ReadOnly Property NIT() As AggregateParameter
		        Get
			        ' No operand is given. The kind of aggregate is set on the returned object by
			        ' the caller.
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NIT, Parameters.NIT)
			        ' The parameter is added to the Query's aggregate list on every read. The
			        ' caller sets the aggregate kind on the returned object.
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        ' The same instance that was registered is handed back for the caller to
			        ' configure.
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' ZONA gives a new aggregate entry with a VarChar(3) parameter on each read.
	        ''' </summary>
	        Public ReadOnly Property ZONA() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ZONA, Parameters.ZONA)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' A RAZONSOCIAL aggregate is created and registered on every access.
	        ''' </summary>
	        Public ReadOnly Property RAZONSOCIAL() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RAZONSOCIAL, Parameters.RAZONSOCIAL)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' SEXO gives a fresh aggregate entry each time, backed by VarChar(1).
	        ''' </summary>
	        Public ReadOnly Property SEXO() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SEXO, Parameters.SEXO)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' CONTACTO is added to the aggregate list on every read.
	        ''' </summary>
	        Public ReadOnly Property CONTACTO() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CONTACTO, Parameters.CONTACTO)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' A DIRECCION aggregate uses the VarChar(40) parameter.
	        ''' </summary>
	        Public ReadOnly Property DIRECCION() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DIRECCION, Parameters.DIRECCION)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' CIUDAD gives a new aggregate entry per read.
	        ''' </summary>
	        Public ReadOnly Property CIUDAD() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CIUDAD, Parameters.CIUDAD)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' TELEFONOS aggregates carry the VarChar(4000) parameter.
	        ''' </summary>
	        Public ReadOnly Property TELEFONOS() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TELEFONOS, Parameters.TELEFONOS)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' TELEFONOS2 is registered anew on each access.
	        ''' </summary>
	        Public ReadOnly Property TELEFONOS2() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TELEFONOS2, Parameters.TELEFONOS2)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' FAX aggregates use the VarChar(7) parameter.
	        ''' </summary>
	        Public ReadOnly Property FAX() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FAX, Parameters.FAX)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' EMAIL gives a fresh aggregate entry on every read.
	        ''' </summary>
	        Public ReadOnly Property EMAIL() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.EMAIL, Parameters.EMAIL)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' PLAZOCREDITO is an Int column. Numeric aggregates over it use this Int-typed entry.
	        ''' </summary>
	        Public ReadOnly Property PLAZOCREDITO() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PLAZOCREDITO, Parameters.PLAZOCREDITO)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' CUPOASIGNADO aggregates are backed by a Decimal parameter.
	        ''' </summary>
	        Public ReadOnly Property CUPOASIGNADO() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CUPOASIGNADO, Parameters.CUPOASIGNADO)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' PRECIOVENTA gives a new Int-backed aggregate each time. Reading it twice, for
	        ''' example to select two aggregates of the price, adds two entries.
	        ''' </summary>
	        Public ReadOnly Property PRECIOVENTA() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PRECIOVENTA, Parameters.PRECIOVENTA)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' DESCUENTO aggregates use the Decimal parameter.
	        ''' </summary>
	        Public ReadOnly Property DESCUENTO() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' ACTIVO aggregates use the Int parameter.
	        ''' </summary>
	        Public ReadOnly Property ACTIVO() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ACTIVO, Parameters.ACTIVO)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' VENDEDOR is registered anew on each read, backed by VarChar(4).
	        ''' </summary>
	        Public ReadOnly Property VENDEDOR() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VENDEDOR, Parameters.VENDEDOR)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' GRANCONTRIBUYENTE gives a fresh Int aggregate entry.
	        ''' </summary>
	        Public ReadOnly Property GRANCONTRIBUYENTE() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.GRANCONTRIBUYENTE, Parameters.GRANCONTRIBUYENTE)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' RETENEDORFUENTE is added to the aggregate list on every access.
	        ''' </summary>
	        Public ReadOnly Property RETENEDORFUENTE() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RETENEDORFUENTE, Parameters.RETENEDORFUENTE)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' RETENEDORICA gives a new aggregate each time.
	        ''' </summary>
	        Public ReadOnly Property RETENEDORICA() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RETENEDORICA, Parameters.RETENEDORICA)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' CUENTACONTABLE aggregates use the VarChar(20) parameter.
	        ''' </summary>
	        Public ReadOnly Property CUENTACONTABLE() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CUENTACONTABLE, Parameters.CUENTACONTABLE)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' REGIMENCOMUN gives a fresh Int aggregate per read.
	        ''' </summary>
	        Public ReadOnly Property REGIMENCOMUN() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.REGIMENCOMUN, Parameters.REGIMENCOMUN)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' REGIMENSIMPLIFICADO is registered again on every read.
	        ''' </summary>
	        Public ReadOnly Property REGIMENSIMPLIFICADO() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.REGIMENSIMPLIFICADO, Parameters.REGIMENSIMPLIFICADO)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' DIRECCIONENTREGA aggregates use VarChar(30).
	        ''' </summary>
	        Public ReadOnly Property DIRECCIONENTREGA() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DIRECCIONENTREGA, Parameters.DIRECCIONENTREGA)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' CLASIFICACION aggregates use the Decimal parameter.
	        ''' </summary>
	        Public ReadOnly Property CLASIFICACION() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CLASIFICACION, Parameters.CLASIFICACION)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' OBSERVACIONES gives a new aggregate entry each time.
	        ''' </summary>
	        Public ReadOnly Property OBSERVACIONES() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' PAIS is added to the aggregate list per read.
	        ''' </summary>
	        Public ReadOnly Property PAIS() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PAIS, Parameters.PAIS)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' TIPOCLIENTE aggregates are Decimal-backed.
	        ''' </summary>
	        Public ReadOnly Property TIPOCLIENTE() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TIPOCLIENTE, Parameters.TIPOCLIENTE)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' LOCALIZACION gives a fresh VarChar(5) aggregate entry.
	        ''' </summary>
	        Public ReadOnly Property LOCALIZACION() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.LOCALIZACION, Parameters.LOCALIZACION)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' PERSONA is registered anew on each access.
	        ''' </summary>
	        Public ReadOnly Property PERSONA() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PERSONA, Parameters.PERSONA)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' SECTOR gives a new aggregate per read.
	        ''' </summary>
	        Public ReadOnly Property SECTOR() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SECTOR, Parameters.SECTOR)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' FECHANACIMIENTO aggregates use the DateTime parameter. Two reads, for example for an
	        ''' earliest and a latest date, give two separate entries.
	        ''' </summary>
	        Public ReadOnly Property FECHANACIMIENTO() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHANACIMIENTO, Parameters.FECHANACIMIENTO)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' CODIGOCIUDAD is added to the aggregate list on every read.
	        ''' </summary>
	        Public ReadOnly Property CODIGOCIUDAD() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGOCIUDAD, Parameters.CODIGOCIUDAD)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' CATEGORIA gives a fresh aggregate each time.
	        ''' </summary>
	        Public ReadOnly Property CATEGORIA() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CATEGORIA, Parameters.CATEGORIA)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' CIUDADENTREGA aggregates use VarChar(18).
	        ''' </summary>
	        Public ReadOnly Property CIUDADENTREGA() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CIUDADENTREGA, Parameters.CIUDADENTREGA)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' TIPODOCUMENTO gives a new Int aggregate per read.
	        ''' </summary>
	        Public ReadOnly Property TIPODOCUMENTO() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TIPODOCUMENTO, Parameters.TIPODOCUMENTO)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' APELLIDO1 is registered anew on each access.
	        ''' </summary>
	        Public ReadOnly Property APELLIDO1() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.APELLIDO1, Parameters.APELLIDO1)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' APELLIDO2 gives a fresh aggregate entry.
	        ''' </summary>
	        Public ReadOnly Property APELLIDO2() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.APELLIDO2, Parameters.APELLIDO2)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' NOMBRE1 is added to the aggregate list on every read.
	        ''' </summary>
	        Public ReadOnly Property NOMBRE1() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NOMBRE1, Parameters.NOMBRE1)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' NOMBRE2 gives a new aggregate each time.
	        ''' </summary>
	        Public ReadOnly Property NOMBRE2() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NOMBRE2, Parameters.NOMBRE2)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' DV aggregates use the VarChar(1) parameter.
	        ''' </summary>
	        Public ReadOnly Property DV() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DV, Parameters.DV)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' SIMPLIFICADO gives a fresh Int aggregate per read.
	        ''' </summary>
	        Public ReadOnly Property SIMPLIFICADO() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SIMPLIFICADO, Parameters.SIMPLIFICADO)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' AUTORETENEDOR is registered anew on each access.
	        ''' </summary>
	        Public ReadOnly Property AUTORETENEDOR() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.AUTORETENEDOR, Parameters.AUTORETENEDOR)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' DEPARTAMENTO aggregates use VarChar(4000).
	        ''' </summary>
	        Public ReadOnly Property DEPARTAMENTO() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DEPARTAMENTO, Parameters.DEPARTAMENTO)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' CODMEDIOSMAGNETICOS gives a new aggregate entry per read.
	        ''' </summary>
	        Public ReadOnly Property CODMEDIOSMAGNETICOS() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODMEDIOSMAGNETICOS, Parameters.CODMEDIOSMAGNETICOS)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' NOMBRECIUDAD is added to the aggregate list on every read.
	        ''' </summary>
	        Public ReadOnly Property NOMBRECIUDAD() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NOMBRECIUDAD, Parameters.NOMBRECIUDAD)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' FECHACREACION aggregates use the DateTime parameter.
	        ''' </summary>
	        Public ReadOnly Property FECHACREACION() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property

	        ''' <summary>
	        ''' CONTADO gives a fresh Int aggregate each time.
	        ''' </summary>
	        Public ReadOnly Property CONTADO() As AggregateParameter
		        Get
			        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CONTADO, Parameters.CONTADO)
			        Me._clause._entity.Query.AddAggregateParameter(where)
			        Return where
		        End Get
	        End Property


        ''' <summary>
        ''' This is the only state of the tear-off. Through it, every property reaches the clause's
        ''' entity and its Query.
        ''' </summary>
        Private _clause as AggregateClause
      End Class
      #End Region	

	    ''' <summary>
	    ''' The first read registers the column through TearOff, and later reads return the same
	    ''' cached object.
	    ''' </summary>
	    Public ReadOnly Property NIT() As AggregateParameter 
		    Get
			    ' On the first read, the tear-off adds a NIT aggregate. Later reads return it, so
			    ' one NIT aggregate exists per clause until AggregateClauseReset.
			    If _NIT_W Is Nothing Then
				    ' Registration happens inside TearOff.NIT, so this assignment both records the
				    ' object and marks the column as already selected.
				    _NIT_W = TearOff.NIT
			    End If
			    ' The cached object is returned, so setting the aggregate kind twice through this
			    ' property changes one entry instead of adding a second.
			    Return _NIT_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' ZONA is added once and then reused from _ZONA_W.
	    ''' </summary>
	    Public ReadOnly Property ZONA() As AggregateParameter 
		    Get
			    If _ZONA_W Is Nothing Then
				    _ZONA_W = TearOff.ZONA
			    End If
			    Return _ZONA_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' RAZONSOCIAL is cached after the first access.
	    ''' </summary>
	    Public ReadOnly Property RAZONSOCIAL() As AggregateParameter 
		    Get
			    If _RAZONSOCIAL_W Is Nothing Then
				    _RAZONSOCIAL_W = TearOff.RAZONSOCIAL
			    End If
			    Return _RAZONSOCIAL_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' SEXO is registered once per clause.
	    ''' </summary>
	    Public ReadOnly Property SEXO() As AggregateParameter 
		    Get
			    If _SEXO_W Is Nothing Then
				    _SEXO_W = TearOff.SEXO
			    End If
			    Return _SEXO_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' CONTACTO is cached until AggregateClauseReset.
	    ''' </summary>
	    Public ReadOnly Property CONTACTO() As AggregateParameter 
		    Get
			    If _CONTACTO_W Is Nothing Then
				    _CONTACTO_W = TearOff.CONTACTO
			    End If
			    Return _CONTACTO_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' DIRECCION is created through TearOff on first read.
	    ''' </summary>
	    Public ReadOnly Property DIRECCION() As AggregateParameter 
		    Get
			    If _DIRECCION_W Is Nothing Then
				    _DIRECCION_W = TearOff.DIRECCION
			    End If
			    Return _DIRECCION_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' CIUDAD is cached in its own field.
	    ''' </summary>
	    Public ReadOnly Property CIUDAD() As AggregateParameter 
		    Get
			    If _CIUDAD_W Is Nothing Then
				    _CIUDAD_W = TearOff.CIUDAD
			    End If
			    Return _CIUDAD_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' TELEFONOS is registered once and reused.
	    ''' </summary>
	    Public ReadOnly Property TELEFONOS() As AggregateParameter 
		    Get
			    If _TELEFONOS_W Is Nothing Then
				    _TELEFONOS_W = TearOff.TELEFONOS
			    End If
			    Return _TELEFONOS_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' TELEFONOS2 is cached separately from TELEFONOS.
	    ''' </summary>
	    Public ReadOnly Property TELEFONOS2() As AggregateParameter 
		    Get
			    If _TELEFONOS2_W Is Nothing Then
				    _TELEFONOS2_W = TearOff.TELEFONOS2
			    End If
			    Return _TELEFONOS2_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' FAX is cached on first read.
	    ''' </summary>
	    Public ReadOnly Property FAX() As AggregateParameter 
		    Get
			    If _FAX_W Is Nothing Then
				    _FAX_W = TearOff.FAX
			    End If
			    Return _FAX_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' EMAIL is created once per clause.
	    ''' </summary>
	    Public ReadOnly Property EMAIL() As AggregateParameter 
		    Get
			    If _EMAIL_W Is Nothing Then
				    _EMAIL_W = TearOff.EMAIL
			    End If
			    Return _EMAIL_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' PLAZOCREDITO is cached after the first access. A second aggregate over the same column
	    ''' needs TearOff.PLAZOCREDITO.
	    ''' </summary>
	    Public ReadOnly Property PLAZOCREDITO() As AggregateParameter 
		    Get
			    If _PLAZOCREDITO_W Is Nothing Then
				    _PLAZOCREDITO_W = TearOff.PLAZOCREDITO
			    End If
			    Return _PLAZOCREDITO_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' CUPOASIGNADO is cached in _CUPOASIGNADO_W.
	    ''' </summary>
	    Public ReadOnly Property CUPOASIGNADO() As AggregateParameter 
		    Get
			    If _CUPOASIGNADO_W Is Nothing Then
				    _CUPOASIGNADO_W = TearOff.CUPOASIGNADO
			    End If
			    Return _CUPOASIGNADO_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' PRECIOVENTA is registered once and then reused.
	    ''' </summary>
	    Public ReadOnly Property PRECIOVENTA() As AggregateParameter 
		    Get
			    If _PRECIOVENTA_W Is Nothing Then
				    _PRECIOVENTA_W = TearOff.PRECIOVENTA
			    End If
			    Return _PRECIOVENTA_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' DESCUENTO is cached until reset.
	    ''' </summary>
	    Public ReadOnly Property DESCUENTO() As AggregateParameter 
		    Get
			    If _DESCUENTO_W Is Nothing Then
				    _DESCUENTO_W = TearOff.DESCUENTO
			    End If
			    Return _DESCUENTO_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' ACTIVO is created on first read.
	    ''' </summary>
	    Public ReadOnly Property ACTIVO() As AggregateParameter 
		    Get
			    If _ACTIVO_W Is Nothing Then
				    _ACTIVO_W = TearOff.ACTIVO
			    End If
			    Return _ACTIVO_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' VENDEDOR is cached per clause.
	    ''' </summary>
	    Public ReadOnly Property VENDEDOR() As AggregateParameter 
		    Get
			    If _VENDEDOR_W Is Nothing Then
				    _VENDEDOR_W = TearOff.VENDEDOR
			    End If
			    Return _VENDEDOR_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' GRANCONTRIBUYENTE is registered once.
	    ''' </summary>
	    Public ReadOnly Property GRANCONTRIBUYENTE() As AggregateParameter 
		    Get
			    If _GRANCONTRIBUYENTE_W Is Nothing Then
				    _GRANCONTRIBUYENTE_W = TearOff.GRANCONTRIBUYENTE
			    End If
			    Return _GRANCONTRIBUYENTE_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' RETENEDORFUENTE is cached after the first access.
	    ''' </summary>
	    Public ReadOnly Property RETENEDORFUENTE() As AggregateParameter 
		    Get
			    If _RETENEDORFUENTE_W Is Nothing Then
				    _RETENEDORFUENTE_W = TearOff.RETENEDORFUENTE
			    End If
			    Return _RETENEDORFUENTE_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' RETENEDORICA is cached in its own field.
	    ''' </summary>
	    Public ReadOnly Property RETENEDORICA() As AggregateParameter 
		    Get
			    If _RETENEDORICA_W Is Nothing Then
				    _RETENEDORICA_W = TearOff.RETENEDORICA
			    End If
			    Return _RETENEDORICA_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' CUENTACONTABLE is created once per clause.
	    ''' </summary>
	    Public ReadOnly Property CUENTACONTABLE() As AggregateParameter 
		    Get
			    If _CUENTACONTABLE_W Is Nothing Then
				    _CUENTACONTABLE_W = TearOff.CUENTACONTABLE
			    End If
			    Return _CUENTACONTABLE_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' REGIMENCOMUN is cached on first read.
	    ''' </summary>
	    Public ReadOnly Property REGIMENCOMUN() As AggregateParameter 
		    Get
			    If _REGIMENCOMUN_W Is Nothing Then
				    _REGIMENCOMUN_W = TearOff.REGIMENCOMUN
			    End If
			    Return _REGIMENCOMUN_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' REGIMENSIMPLIFICADO is registered once and reused.
	    ''' </summary>
	    Public ReadOnly Property REGIMENSIMPLIFICADO() As AggregateParameter 
		    Get
			    If _REGIMENSIMPLIFICADO_W Is Nothing Then
				    _REGIMENSIMPLIFICADO_W = TearOff.REGIMENSIMPLIFICADO
			    End If
			    Return _REGIMENSIMPLIFICADO_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' DIRECCIONENTREGA is cached until reset.
	    ''' </summary>
	    Public ReadOnly Property DIRECCIONENTREGA() As AggregateParameter 
		    Get
			    If _DIRECCIONENTREGA_W Is Nothing Then
				    _DIRECCIONENTREGA_W = TearOff.DIRECCIONENTREGA
			    End If
			    Return _DIRECCIONENTREGA_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' CLASIFICACION is cached after the first access.
	    ''' </summary>
	    Public ReadOnly Property CLASIFICACION() As AggregateParameter 
		    Get
			    If _CLASIFICACION_W Is Nothing Then
				    _CLASIFICACION_W = TearOff.CLASIFICACION
			    End If
			    Return _CLASIFICACION_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' OBSERVACIONES is created on first read.
	    ''' </summary>
	    Public ReadOnly Property OBSERVACIONES() As AggregateParameter 
		    Get
			    If _OBSERVACIONES_W Is Nothing Then
				    _OBSERVACIONES_W = TearOff.OBSERVACIONES
			    End If
			    Return _OBSERVACIONES_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' PAIS is cached per clause.
	    ''' </summary>
	    Public ReadOnly Property PAIS() As AggregateParameter 
		    Get
			    If _PAIS_W Is Nothing Then
				    _PAIS_W = TearOff.PAIS
			    End If
			    Return _PAIS_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' TIPOCLIENTE is registered once.
	    ''' </summary>
	    Public ReadOnly Property TIPOCLIENTE() As AggregateParameter 
		    Get
			    If _TIPOCLIENTE_W Is Nothing Then
				    _TIPOCLIENTE_W = TearOff.TIPOCLIENTE
			    End If
			    Return _TIPOCLIENTE_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' LOCALIZACION is cached in its own field.
	    ''' </summary>
	    Public ReadOnly Property LOCALIZACION() As AggregateParameter 
		    Get
			    If _LOCALIZACION_W Is Nothing Then
				    _LOCALIZACION_W = TearOff.LOCALIZACION
			    End If
			    Return _LOCALIZACION_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' PERSONA is created once and reused.
	    ''' </summary>
	    Public ReadOnly Property PERSONA() As AggregateParameter 
		    Get
			    If _PERSONA_W Is Nothing Then
				    _PERSONA_W = TearOff.PERSONA
			    End If
			    Return _PERSONA_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' SECTOR is cached on first read.
	    ''' </summary>
	    Public ReadOnly Property SECTOR() As AggregateParameter 
		    Get
			    If _SECTOR_W Is Nothing Then
				    _SECTOR_W = TearOff.SECTOR
			    End If
			    Return _SECTOR_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' FECHANACIMIENTO has one cached aggregate. Use TearOff for more than one.
	    ''' </summary>
	    Public ReadOnly Property FECHANACIMIENTO() As AggregateParameter 
		    Get
			    If _FECHANACIMIENTO_W Is Nothing Then
				    _FECHANACIMIENTO_W = TearOff.FECHANACIMIENTO
			    End If
			    Return _FECHANACIMIENTO_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' CODIGOCIUDAD is cached after the first access.
	    ''' </summary>
	    Public ReadOnly Property CODIGOCIUDAD() As AggregateParameter 
		    Get
			    If _CODIGOCIUDAD_W Is Nothing Then
				    _CODIGOCIUDAD_W = TearOff.CODIGOCIUDAD
			    End If
			    Return _CODIGOCIUDAD_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' CATEGORIA is registered once per clause.
	    ''' </summary>
	    Public ReadOnly Property CATEGORIA() As AggregateParameter 
		    Get
			    If _CATEGORIA_W Is Nothing Then
				    _CATEGORIA_W = TearOff.CATEGORIA
			    End If
			    Return _CATEGORIA_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' CIUDADENTREGA is cached until reset.
	    ''' </summary>
	    Public ReadOnly Property CIUDADENTREGA() As AggregateParameter 
		    Get
			    If _CIUDADENTREGA_W Is Nothing Then
				    _CIUDADENTREGA_W = TearOff.CIUDADENTREGA
			    End If
			    Return _CIUDADENTREGA_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' TIPODOCUMENTO is created on first read.
	    ''' </summary>
	    Public ReadOnly Property TIPODOCUMENTO() As AggregateParameter 
		    Get
			    If _TIPODOCUMENTO_W Is Nothing Then
				    _TIPODOCUMENTO_W = TearOff.TIPODOCUMENTO
			    End If
			    Return _TIPODOCUMENTO_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' APELLIDO1 is cached in its own field.
	    ''' </summary>
	    Public ReadOnly Property APELLIDO1() As AggregateParameter 
		    Get
			    If _APELLIDO1_W Is Nothing Then
				    _APELLIDO1_W = TearOff.APELLIDO1
			    End If
			    Return _APELLIDO1_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' APELLIDO2 is registered once and reused.
	    ''' </summary>
	    Public ReadOnly Property APELLIDO2() As AggregateParameter 
		    Get
			    If _APELLIDO2_W Is Nothing Then
				    _APELLIDO2_W = TearOff.APELLIDO2
			    End If
			    Return _APELLIDO2_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' NOMBRE1 is cached on first read.
	    ''' </summary>
	    Public ReadOnly Property NOMBRE1() As AggregateParameter 
		    Get
			    If _NOMBRE1_W Is Nothing Then
				    _NOMBRE1_W = TearOff.NOMBRE1
			    End If
			    Return _NOMBRE1_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' NOMBRE2 is cached per clause.
	    ''' </summary>
	    Public ReadOnly Property NOMBRE2() As AggregateParameter 
		    Get
			    If _NOMBRE2_W Is Nothing Then
				    _NOMBRE2_W = TearOff.NOMBRE2
			    End If
			    Return _NOMBRE2_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' DV is created once.
	    ''' </summary>
	    Public ReadOnly Property DV() As AggregateParameter 
		    Get
			    If _DV_W Is Nothing Then
				    _DV_W = TearOff.DV
			    End If
			    Return _DV_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' SIMPLIFICADO is cached after the first access.
	    ''' </summary>
	    Public ReadOnly Property SIMPLIFICADO() As AggregateParameter 
		    Get
			    If _SIMPLIFICADO_W Is Nothing Then
				    _SIMPLIFICADO_W = TearOff.SIMPLIFICADO
			    End If
			    Return _SIMPLIFICADO_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' AUTORETENEDOR is registered once per clause.
	    ''' </summary>
	    Public ReadOnly Property AUTORETENEDOR() As AggregateParameter 
		    Get
			    If _AUTORETENEDOR_W Is Nothing Then
				    _AUTORETENEDOR_W = TearOff.AUTORETENEDOR
			    End If
			    Return _AUTORETENEDOR_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' DEPARTAMENTO is cached until reset.
	    ''' </summary>
	    Public ReadOnly Property DEPARTAMENTO() As AggregateParameter 
		    Get
			    If _DEPARTAMENTO_W Is Nothing Then
				    _DEPARTAMENTO_W = TearOff.DEPARTAMENTO
			    End If
			    Return _DEPARTAMENTO_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' CODMEDIOSMAGNETICOS is created on first read.
	    ''' </summary>
	    Public ReadOnly Property CODMEDIOSMAGNETICOS() As AggregateParameter 
		    Get
			    If _CODMEDIOSMAGNETICOS_W Is Nothing Then
				    _CODMEDIOSMAGNETICOS_W = TearOff.CODMEDIOSMAGNETICOS
			    End If
			    Return _CODMEDIOSMAGNETICOS_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' NOMBRECIUDAD is cached in its own field.
	    ''' </summary>
	    Public ReadOnly Property NOMBRECIUDAD() As AggregateParameter 
		    Get
			    If _NOMBRECIUDAD_W Is Nothing Then
				    _NOMBRECIUDAD_W = TearOff.NOMBRECIUDAD
			    End If
			    Return _NOMBRECIUDAD_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' FECHACREACION has one cached aggregate per clause.
	    ''' </summary>
	    Public ReadOnly Property FECHACREACION() As AggregateParameter 
		    Get
			    If _FECHACREACION_W Is Nothing Then
				    _FECHACREACION_W = TearOff.FECHACREACION
			    End If
			    Return _FECHACREACION_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' CONTADO is the last cached aggregate property.
	    ''' </summary>
	    Public ReadOnly Property CONTADO() As AggregateParameter 
		    Get
			    If _CONTADO_W Is Nothing Then
				    _CONTADO_W = TearOff.CONTADO
			    End If
			    Return _CONTADO_W
		    End Get
	    End Property

	    ''' <summary>
	    ''' These fields use the same names as those in WhereClause, but they belong to this class
	    ''' and hold AggregateParameter objects. Resetting one clause never touches the other's
	    ''' fields.
	    ''' </summary>
	    Private _NIT_W As AggregateParameter = Nothing
	    Private _ZONA_W As AggregateParameter = Nothing
	    Private _RAZONSOCIAL_W As AggregateParameter = Nothing
	    Private _SEXO_W As AggregateParameter = Nothing
	    Private _CONTACTO_W As AggregateParameter = Nothing
	    Private _DIRECCION_W As AggregateParameter = Nothing
	    Private _CIUDAD_W As AggregateParameter = Nothing
	    Private _TELEFONOS_W As AggregateParameter = Nothing
	    Private _TELEFONOS2_W As AggregateParameter = Nothing
	    Private _FAX_W As AggregateParameter = Nothing
	    Private _EMAIL_W As AggregateParameter = Nothing
	    Private _PLAZOCREDITO_W As AggregateParameter = Nothing
	    Private _CUPOASIGNADO_W As AggregateParameter = Nothing
	    Private _PRECIOVENTA_W As AggregateParameter = Nothing
	    Private _DESCUENTO_W As AggregateParameter = Nothing
	    Private _ACTIVO_W As AggregateParameter = Nothing
	    Private _VENDEDOR_W As AggregateParameter = Nothing
	    Private _GRANCONTRIBUYENTE_W As AggregateParameter = Nothing
	    Private _RETENEDORFUENTE_W As AggregateParameter = Nothing
	    Private _RETENEDORICA_W As AggregateParameter = Nothing
	    Private _CUENTACONTABLE_W As AggregateParameter = Nothing
	    Private _REGIMENCOMUN_W As AggregateParameter = Nothing
	    Private _REGIMENSIMPLIFICADO_W As AggregateParameter = Nothing
	    Private _DIRECCIONENTREGA_W As AggregateParameter = Nothing
	    Private _CLASIFICACION_W As AggregateParameter = Nothing
	    Private _OBSERVACIONES_W As AggregateParameter = Nothing
	    Private _PAIS_W As AggregateParameter = Nothing
	    Private _TIPOCLIENTE_W As AggregateParameter = Nothing
	    Private _LOCALIZACION_W As AggregateParameter = Nothing
	    Private _PERSONA_W As AggregateParameter = Nothing
	    Private _SECTOR_W As AggregateParameter = Nothing
	    Private _FECHANACIMIENTO_W As AggregateParameter = Nothing
	    Private _CODIGOCIUDAD_W As AggregateParameter = Nothing
	    Private _CATEGORIA_W As AggregateParameter = Nothing
	    Private _CIUDADENTREGA_W As AggregateParameter = Nothing
	    Private _TIPODOCUMENTO_W As AggregateParameter = Nothing
	    Private _APELLIDO1_W As AggregateParameter = Nothing
	    Private _APELLIDO2_W As AggregateParameter = Nothing
	    Private _NOMBRE1_W As AggregateParameter = Nothing
	    Private _NOMBRE2_W As AggregateParameter = Nothing
	    Private _DV_W As AggregateParameter = Nothing
	    Private _SIMPLIFICADO_W As AggregateParameter = Nothing
	    Private _AUTORETENEDOR_W As AggregateParameter = Nothing
	    Private _DEPARTAMENTO_W As AggregateParameter = Nothing
	    Private _CODMEDIOSMAGNETICOS_W As AggregateParameter = Nothing
	    Private _NOMBRECIUDAD_W As AggregateParameter = Nothing
	    Private _FECHACREACION_W As AggregateParameter = Nothing
	    ''' <summary>
	    ''' Every field here must also be set to Nothing in AggregateClauseReset, or its column
	    ''' would keep a stale cached entry after the flush.
	    ''' </summary>
	    Private _CONTADO_W As AggregateParameter = Nothing

	    ''' <summary>
	    ''' This mirrors WhereClauseReset. The cached fields and the query's aggregate list must be
	    ''' cleared together for the same reason.
	    ''' </summary>
	    Public Sub AggregateClauseReset()

	    ' The fields are cleared before the query's aggregate list is flushed. The next read of
	    ' any column then registers a new entry in the emptied list.
	    _NIT_W = Nothing
	    _ZONA_W = Nothing
	    _RAZONSOCIAL_W = Nothing
	    _SEXO_W = Nothing
	    _CONTACTO_W = Nothing
	    _DIRECCION_W = Nothing
	    _CIUDAD_W = Nothing
	    _TELEFONOS_W = Nothing
	    _TELEFONOS2_W = Nothing
	    _FAX_W = Nothing
	    _EMAIL_W = Nothing
	    _PLAZOCREDITO_W = Nothing
	    _CUPOASIGNADO_W = Nothing
	    _PRECIOVENTA_W = Nothing
	    _DESCUENTO_W = Nothing
	    _ACTIVO_W = Nothing
	    _VENDEDOR_W = Nothing
	    _GRANCONTRIBUYENTE_W = Nothing
	    _RETENEDORFUENTE_W = Nothing
	    _RETENEDORICA_W = Nothing
	    _CUENTACONTABLE_W = Nothing
	    _REGIMENCOMUN_W = Nothing
	    _REGIMENSIMPLIFICADO_W = Nothing
	    _DIRECCIONENTREGA_W = Nothing
	    _CLASIFICACION_W = Nothing
	    _OBSERVACIONES_W = Nothing
	    _PAIS_W = Nothing
	    _TIPOCLIENTE_W = Nothing
	    _LOCALIZACION_W = Nothing
	    _PERSONA_W = Nothing
	    _SECTOR_W = Nothing
	    _FECHANACIMIENTO_W = Nothing
	    _CODIGOCIUDAD_W = Nothing
	    _CATEGORIA_W = Nothing
	    _CIUDADENTREGA_W = Nothing
	    _TIPODOCUMENTO_W = Nothing
	    _APELLIDO1_W = Nothing
	    _APELLIDO2_W = Nothing
	    _NOMBRE1_W = Nothing
	    _NOMBRE2_W = Nothing
	    _DV_W = Nothing
	    _SIMPLIFICADO_W = Nothing
	    _AUTORETENEDOR_W = Nothing
	    _DEPARTAMENTO_W = Nothing
	    _CODMEDIOSMAGNETICOS_W = Nothing
	    _NOMBRECIUDAD_W = Nothing
	    _FECHACREACION_W = Nothing
	    ' This is the last field cleared. The flush that follows affects aggregates only.
	    _CONTADO_W = Nothing
		    ' This flushes only aggregate parameters. WHERE conditions registered on the same
		    ' query stay in place.
		    Me._entity.Query.FlushAggregateParameters()

	    End Sub
	
	    ''' <summary>
	    ''' This is the entity whose Query receives every aggregate made by this clause and its
	    ''' tear-off. It is set once in the constructor.
	    ''' </summary>
	    Private _entity As BusinessEntity
	    ''' <summary>
	    ''' The tear-off is kept across AggregateClauseReset and dropped only with the whole clause.
	    ''' </summary>
	    Private _tearOff As TearOffAggregateParameter
    End Class 

#End Region	

	
	''' <summary>
	''' This only delegates to the base class. It is kept as a place for a derived class to set
	''' defaults for a new row.
	''' </summary>
	Public Overrides Sub AddNew()
		' Only the base behaviour runs. Defaults for the new row's columns, such as ACTIVO, are
		' not set here.
		MyBase.AddNew()
					
	End Sub
	
	''' <summary>
	''' The clause objects are dropped before the base flush so that the next Where or Aggregate
	''' access builds new ones with empty caches. Otherwise they would keep returning parameters
	''' registered in earlier query state.
	''' </summary>
	Public Overrides Sub FlushData()
		' This drops the cached WHERE clause. The next Where read builds a new one with all its
		' cache fields set to Nothing.
		Me._whereClause = nothing
		' This drops the aggregate clause for the same reason. Its per-column caches would
		' otherwise point at parameters from the flushed state.
		Me._aggregateClause = nothing		
		' The base flush runs last, after both clause references are gone, so no clause object
		' made before the flush is reachable through this entity.
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' No parameters are passed, so the procedure alone decides which rows come back. The Boolean
	''' result is whatever LoadFromSql reports. The debugger attribute makes the debugger step over
	''' this method.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Function LoadAll() As Boolean
	
        ' Nothing, not an empty dictionary, is passed as the parameter list for a parameterless
        ' procedure.
        Dim params As ListDictionary = Nothing

		
		 
		' The procedure name is formed by prefixing SchemaStoredProcedure and wrapping the result
		' in brackets. Any prefix must produce a name the server resolves inside those brackets.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLCLIENTESNLoadAll]", params, CommandType.StoredProcedure)
	
	End Function

	''' <summary>
	''' Unlike LoadAll, this function is Overridable, so a derived class can change how a single row
	''' is loaded by key.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Overridable  Function LoadByPrimaryKey(ByVal NIT As String) As Boolean

		' A new dictionary is built on each call, so concurrent or repeated calls never share
		' parameter state.
		Dim params As ListDictionary = New ListDictionary()
		' The key is stored under the shared NIT parameter object returned for this call, with the
		' NIT value beside it.
		params.Add(_TBLCLIENTESN.Parameters.NIT, NIT)

		
		' The name is built like LoadAll's, with the suffix "LoadByPrimaryKey". The result is
		' whatever LoadFromSql returns, and nothing here checks how many rows came back.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLCLIENTESNLoadByPrimaryKey]", params, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Each property returns a new SqlParameter on every read. This is required because one
	''' SqlParameter can belong to only one SqlParameterCollection, and ADO.NET throws if a
	''' parameter is added to a second command.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' Sizes must match the stored procedure and column declarations. For VarChar, SqlClient
		''' sends at most Size characters, so a 25-character NIT would reach the server as its first
		''' 20.
		''' </summary>
		Public Shared ReadOnly Property NIT As SqlParameter
			Get
				' This returns a new SqlParameter on every read. Parameters.NIT is read both in
				' LoadByPrimaryKey and twice in the command builders, and each of those gets its
				' own object.
				Return New SqlParameter("@NIT", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				' ZONA allows 3 characters. "ABCD" would go to the server as "ABC".
				Return New SqlParameter("@ZONA", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property RAZONSOCIAL As SqlParameter
			Get
				' RAZONSOCIAL allows 60 characters. Longer names are cut to their first 60 when
				' sent.
				Return New SqlParameter("@RAZONSOCIAL", SqlDbType.VarChar, 60)
			End Get
		End Property
		
		Public Shared ReadOnly Property SEXO As SqlParameter
			Get
				' SEXO allows a single character, so "MF" would be sent as "M".
				Return New SqlParameter("@SEXO", SqlDbType.VarChar, 1)
			End Get
		End Property
		
		Public Shared ReadOnly Property CONTACTO As SqlParameter
			Get
				' CONTACTO allows 30 characters.
				Return New SqlParameter("@CONTACTO", SqlDbType.VarChar, 30)
			End Get
		End Property
		
		Public Shared ReadOnly Property DIRECCION As SqlParameter
			Get
				' DIRECCION allows 40 characters. A 35-character address fits here but not in
				' DIRECCIONENTREGA, which allows 30.
				Return New SqlParameter("@DIRECCION", SqlDbType.VarChar, 40)
			End Get
		End Property
		
		Public Shared ReadOnly Property CIUDAD As SqlParameter
			Get
				' CIUDAD allows 30 characters, against 18 for CIUDADENTREGA.
				Return New SqlParameter("@CIUDAD", SqlDbType.VarChar, 30)
			End Get
		End Property
		
		''' <summary>
		''' 4000 is the largest fixed VarChar length a parameter can declare short of max. Phone
		''' text up to that length is sent whole.
		''' </summary>
		Public Shared ReadOnly Property TELEFONOS As SqlParameter
			Get
				Return New SqlParameter("@TELEFONOS", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property TELEFONOS2 As SqlParameter
			Get
				' TELEFONOS2 has the same 4000 limit as TELEFONOS.
				Return New SqlParameter("@TELEFONOS2", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		''' <summary>
		''' Only 7 characters are sent, so a 10-character fax number arrives as its first 7.
		''' </summary>
		Public Shared ReadOnly Property FAX As SqlParameter
			Get
				Return New SqlParameter("@FAX", SqlDbType.VarChar, 7)
			End Get
		End Property
		
		Public Shared ReadOnly Property EMAIL As SqlParameter
			Get
				' EMAIL allows 60 characters, so a 70-character address would lose its last 10.
				Return New SqlParameter("@EMAIL", SqlDbType.VarChar, 60)
			End Get
		End Property
		
		''' <summary>
		''' Fixed-size types pass Size 0. SqlClient takes the width from the type, so the 0 sets no
		''' limit.
		''' </summary>
		Public Shared ReadOnly Property PLAZOCREDITO As SqlParameter
			Get
				Return New SqlParameter("@PLAZOCREDITO", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' Precision and scale are not set here. They are left to SqlClient when the value is sent.
		''' </summary>
		Public Shared ReadOnly Property CUPOASIGNADO As SqlParameter
			Get
				Return New SqlParameter("@CUPOASIGNADO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property PRECIOVENTA As SqlParameter
			Get
				' PRICE is Int with Size 0, like the other Int columns. The width comes from the
				' type.
				Return New SqlParameter("@PRECIOVENTA", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property DESCUENTO As SqlParameter
			Get
				' DESCUENTO is Decimal with precision and scale left unset, as for CUPOASIGNADO.
				Return New SqlParameter("@DESCUENTO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' Flag-like columns are plain Int. No Boolean mapping exists, so any integer, not only 0
		''' or 1, is accepted and stored.
		''' </summary>
		Public Shared ReadOnly Property ACTIVO As SqlParameter
			Get
				Return New SqlParameter("@ACTIVO", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property VENDEDOR As SqlParameter
			Get
				' VENDEDOR allows 4 characters. "V0123" would be sent as "V012".
				Return New SqlParameter("@VENDEDOR", SqlDbType.VarChar, 4)
			End Get
		End Property
		
		Public Shared ReadOnly Property GRANCONTRIBUYENTE As SqlParameter
			Get
				' GRANCONTRIBUYENTE is a plain Int, with no check on its range in this code.
				Return New SqlParameter("@GRANCONTRIBUYENTE", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property RETENEDORFUENTE As SqlParameter
			Get
				' RETENEDORFUENTE is Int, like the other flag-like columns.
				Return New SqlParameter("@RETENEDORFUENTE", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property RETENEDORICA As SqlParameter
			Get
				' RETENEDORICA is Int.
				Return New SqlParameter("@RETENEDORICA", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CUENTACONTABLE As SqlParameter
			Get
				' CUENTACONTABLE allows 20 characters, the same as NIT.
				Return New SqlParameter("@CUENTACONTABLE", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property REGIMENCOMUN As SqlParameter
			Get
				' REGIMENCOMUN is Int.
				Return New SqlParameter("@REGIMENCOMUN", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property REGIMENSIMPLIFICADO As SqlParameter
			Get
				' REGIMENSIMPLIFICADO is Int, distinct from SIMPLIFICADO.
				Return New SqlParameter("@REGIMENSIMPLIFICADO", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property DIRECCIONENTREGA As SqlParameter
			Get
				' DIRECCIONENTREGA allows 30 characters, ten fewer than DIRECCION.
				Return New SqlParameter("@DIRECCIONENTREGA", SqlDbType.VarChar, 30)
			End Get
		End Property
		
		Public Shared ReadOnly Property CLASIFICACION As SqlParameter
			Get
				' CLASIFICACION is Decimal, with no precision or scale set here.
				Return New SqlParameter("@CLASIFICACION", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property OBSERVACIONES As SqlParameter
			Get
				' OBSERVACIONES allows 78 characters. Longer notes are cut to 78 when sent.
				Return New SqlParameter("@OBSERVACIONES", SqlDbType.VarChar, 78)
			End Get
		End Property
		
		Public Shared ReadOnly Property PAIS As SqlParameter
			Get
				' PAIS allows 20 characters.
				Return New SqlParameter("@PAIS", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property TIPOCLIENTE As SqlParameter
			Get
				' TIPOCLIENTE is Decimal, matching its Decimal typed property.
				Return New SqlParameter("@TIPOCLIENTE", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property LOCALIZACION As SqlParameter
			Get
				' LOCALIZACION allows 5 characters.
				Return New SqlParameter("@LOCALIZACION", SqlDbType.VarChar, 5)
			End Get
		End Property
		
		Public Shared ReadOnly Property PERSONA As SqlParameter
			Get
				' PERSONA allows 5 characters.
				Return New SqlParameter("@PERSONA", SqlDbType.VarChar, 5)
			End Get
		End Property
		
		Public Shared ReadOnly Property SECTOR As SqlParameter
			Get
				' SECTOR allows 5 characters.
				Return New SqlParameter("@SECTOR", SqlDbType.VarChar, 5)
			End Get
		End Property
		
		''' <summary>
		''' SQL datetime cannot hold values as early as DateTime.MinValue. An uninitialised DateTime
		''' sent through this parameter makes SqlClient throw instead of storing it.
		''' </summary>
		Public Shared ReadOnly Property FECHANACIMIENTO As SqlParameter
			Get
				Return New SqlParameter("@FECHANACIMIENTO", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CODIGOCIUDAD As SqlParameter
			Get
				' CODIGOCIUDAD allows 5 characters. A six-digit code would lose its last digit.
				Return New SqlParameter("@CODIGOCIUDAD", SqlDbType.VarChar, 5)
			End Get
		End Property
		
		Public Shared ReadOnly Property CATEGORIA As SqlParameter
			Get
				' CATEGORIA allows 5 characters.
				Return New SqlParameter("@CATEGORIA", SqlDbType.VarChar, 5)
			End Get
		End Property
		
		Public Shared ReadOnly Property CIUDADENTREGA As SqlParameter
			Get
				' CIUDADENTREGA allows 18 characters. A 25-character city name arrives as its
				' first 18, while CIUDAD would keep it whole.
				Return New SqlParameter("@CIUDADENTREGA", SqlDbType.VarChar, 18)
			End Get
		End Property
		
		Public Shared ReadOnly Property TIPODOCUMENTO As SqlParameter
			Get
				' TIPODOCUMENTO is Int.
				Return New SqlParameter("@TIPODOCUMENTO", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property APELLIDO1 As SqlParameter
			Get
				' APELLIDO1 allows 30 characters.
				Return New SqlParameter("@APELLIDO1", SqlDbType.VarChar, 30)
			End Get
		End Property
		
		Public Shared ReadOnly Property APELLIDO2 As SqlParameter
			Get
				' APELLIDO2 allows 30 characters.
				Return New SqlParameter("@APELLIDO2", SqlDbType.VarChar, 30)
			End Get
		End Property
		
		Public Shared ReadOnly Property NOMBRE1 As SqlParameter
			Get
				' NOMBRE1 allows 30 characters.
				Return New SqlParameter("@NOMBRE1", SqlDbType.VarChar, 30)
			End Get
		End Property
		
		Public Shared ReadOnly Property NOMBRE2 As SqlParameter
			Get
				' NOMBRE2 allows 30 characters.
				Return New SqlParameter("@NOMBRE2", SqlDbType.VarChar, 30)
			End Get
		End Property
		
		''' <summary>
		''' Only one character is sent, and the rest of a longer value is dropped.
		''' </summary>
		Public Shared ReadOnly Property DV As SqlParameter
			Get
				Return New SqlParameter("@DV", SqlDbType.VarChar, 1)
			End Get
		End Property
		
		Public Shared ReadOnly Property SIMPLIFICADO As SqlParameter
			Get
				' SIMPLIFICADO is Int.
				Return New SqlParameter("@SIMPLIFICADO", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property AUTORETENEDOR As SqlParameter
			Get
				' AUTORETENEDOR is Int.
				Return New SqlParameter("@AUTORETENEDOR", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' DEPARTAMENTO allows 4000 characters, unlike the 30-character city fields. The procedure
		''' and the column must accept the same length.
		''' </summary>
		Public Shared ReadOnly Property DEPARTAMENTO As SqlParameter
			Get
				Return New SqlParameter("@DEPARTAMENTO", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property CODMEDIOSMAGNETICOS As SqlParameter
			Get
				' CODMEDIOSMAGNETICOS allows 20 characters.
				Return New SqlParameter("@CODMEDIOSMAGNETICOS", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property NOMBRECIUDAD As SqlParameter
			Get
				' NOMBRECIUDAD allows 30 characters, the same as CIUDAD.
				Return New SqlParameter("@NOMBRECIUDAD", SqlDbType.VarChar, 30)
			End Get
		End Property
		
		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				' FECHACREACION is DateTime with Size 0. Like FECHANACIMIENTO, its value must fall
				' in the SQL datetime range.
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CONTADO As SqlParameter
			Get
				' CONTADO is the last Int parameter. CreateParameters adds it last.
				Return New SqlParameter("@CONTADO", SqlDbType.Int, 0)
			End Get
		End Property
		
	End Class
	#End Region	
	
	#Region "ColumnNames"
	''' <summary>
	''' Database column names. The properties, where parameters and SourceColumn settings all look
	''' columns up by these strings, so each must match the table exactly.
	''' </summary>
	Public class ColumnNames
		
		''' <summary>
		''' Each constant below is passed to GetString, SetString, IsColumnNull and similar calls,
		''' and set as SourceColumn in CreateParameters. A spelling change here alters all of those
		''' at once.
		''' </summary>
		Public Const NIT As String = "NIT"
		Public Const ZONA As String = "ZONA"
		Public Const RAZONSOCIAL As String = "RAZONSOCIAL"
		Public Const SEXO As String = "SEXO"
		Public Const CONTACTO As String = "CONTACTO"
		Public Const DIRECCION As String = "DIRECCION"
		Public Const CIUDAD As String = "CIUDAD"
		Public Const TELEFONOS As String = "TELEFONOS"
		Public Const TELEFONOS2 As String = "TELEFONOS2"
		Public Const FAX As String = "FAX"
		Public Const EMAIL As String = "EMAIL"
		Public Const PLAZOCREDITO As String = "PLAZOCREDITO"
		Public Const CUPOASIGNADO As String = "CUPOASIGNADO"
		Public Const PRECIOVENTA As String = "PRECIOVENTA"
		Public Const DESCUENTO As String = "DESCUENTO"
		Public Const ACTIVO As String = "ACTIVO"
		Public Const VENDEDOR As String = "VENDEDOR"
		Public Const GRANCONTRIBUYENTE As String = "GRANCONTRIBUYENTE"
		Public Const RETENEDORFUENTE As String = "RETENEDORFUENTE"
		Public Const RETENEDORICA As String = "RETENEDORICA"
		Public Const CUENTACONTABLE As String = "CUENTACONTABLE"
		Public Const REGIMENCOMUN As String = "REGIMENCOMUN"
		Public Const REGIMENSIMPLIFICADO As String = "REGIMENSIMPLIFICADO"
		Public Const DIRECCIONENTREGA As String = "DIRECCIONENTREGA"
		Public Const CLASIFICACION As String = "CLASIFICACION"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const PAIS As String = "PAIS"
		Public Const TIPOCLIENTE As String = "TIPOCLIENTE"
		Public Const LOCALIZACION As String = "LOCALIZACION"
		Public Const PERSONA As String = "PERSONA"
		Public Const SECTOR As String = "SECTOR"
		Public Const FECHANACIMIENTO As String = "FECHANACIMIENTO"
		Public Const CODIGOCIUDAD As String = "CODIGOCIUDAD"
		Public Const CATEGORIA As String = "CATEGORIA"
		Public Const CIUDADENTREGA As String = "CIUDADENTREGA"
		Public Const TIPODOCUMENTO As String = "TIPODOCUMENTO"
		Public Const APELLIDO1 As String = "APELLIDO1"
		Public Const APELLIDO2 As String = "APELLIDO2"
		Public Const NOMBRE1 As String = "NOMBRE1"
		Public Const NOMBRE2 As String = "NOMBRE2"
		Public Const DV As String = "DV"
		Public Const SIMPLIFICADO As String = "SIMPLIFICADO"
		Public Const AUTORETENEDOR As String = "AUTORETENEDOR"
		Public Const DEPARTAMENTO As String = "DEPARTAMENTO"
		Public Const CODMEDIOSMAGNETICOS As String = "CODMEDIOSMAGNETICOS"
		Public Const NOMBRECIUDAD As String = "NOMBRECIUDAD"
		Public Const FECHACREACION As String = "FECHACREACION"
		''' <summary>
		''' CONTADO closes the list of 48 column names. Every other name class here repeats this set
		''' in the same order.
		''' </summary>
		Public Const CONTADO As String = "CONTADO"

        ''' <summary>
        ''' The table is built on the first call and shared by every instance for the life of the
        ''' process. The lookup is case-sensitive and returns Nothing for an unknown name. For
        ''' example, "NIT" gives "NIT", but "nit" gives Nothing.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            ' The table is built the first time any caller asks for a name, not when the class
            ' loads.
            If ht Is Nothing Then

                ' A plain Hashtable with the default comparer is used, which is why lookups are
                ' case-sensitive.
                ht = new Hashtable
				
				' Here NIT resolves to ColumnNames.NIT, so the key is the column name and the
				' value the property name. ToPropertyName("NIT") returns "NIT".
				ht(NIT) = _TBLCLIENTESN.PropertyNames.NIT
				ht(ZONA) = _TBLCLIENTESN.PropertyNames.ZONA
				ht(RAZONSOCIAL) = _TBLCLIENTESN.PropertyNames.RAZONSOCIAL
				ht(SEXO) = _TBLCLIENTESN.PropertyNames.SEXO
				ht(CONTACTO) = _TBLCLIENTESN.PropertyNames.CONTACTO
				ht(DIRECCION) = _TBLCLIENTESN.PropertyNames.DIRECCION
				ht(CIUDAD) = _TBLCLIENTESN.PropertyNames.CIUDAD
				ht(TELEFONOS) = _TBLCLIENTESN.PropertyNames.TELEFONOS
				ht(TELEFONOS2) = _TBLCLIENTESN.PropertyNames.TELEFONOS2
				ht(FAX) = _TBLCLIENTESN.PropertyNames.FAX
				ht(EMAIL) = _TBLCLIENTESN.PropertyNames.EMAIL
				ht(PLAZOCREDITO) = _TBLCLIENTESN.PropertyNames.PLAZOCREDITO
				ht(CUPOASIGNADO) = _TBLCLIENTESN.PropertyNames.CUPOASIGNADO
				ht(PRECIOVENTA) = _TBLCLIENTESN.PropertyNames.PRECIOVENTA
				ht(DESCUENTO) = _TBLCLIENTESN.PropertyNames.DESCUENTO
				ht(ACTIVO) = _TBLCLIENTESN.PropertyNames.ACTIVO
				ht(VENDEDOR) = _TBLCLIENTESN.PropertyNames.VENDEDOR
				ht(GRANCONTRIBUYENTE) = _TBLCLIENTESN.PropertyNames.GRANCONTRIBUYENTE
				ht(RETENEDORFUENTE) = _TBLCLIENTESN.PropertyNames.RETENEDORFUENTE
				ht(RETENEDORICA) = _TBLCLIENTESN.PropertyNames.RETENEDORICA
				ht(CUENTACONTABLE) = _TBLCLIENTESN.PropertyNames.CUENTACONTABLE
				ht(REGIMENCOMUN) = _TBLCLIENTESN.PropertyNames.REGIMENCOMUN
				ht(REGIMENSIMPLIFICADO) = _TBLCLIENTESN.PropertyNames.REGIMENSIMPLIFICADO
				ht(DIRECCIONENTREGA) = _TBLCLIENTESN.PropertyNames.DIRECCIONENTREGA
				ht(CLASIFICACION) = _TBLCLIENTESN.PropertyNames.CLASIFICACION
				ht(OBSERVACIONES) = _TBLCLIENTESN.PropertyNames.OBSERVACIONES
				ht(PAIS) = _TBLCLIENTESN.PropertyNames.PAIS
				ht(TIPOCLIENTE) = _TBLCLIENTESN.PropertyNames.TIPOCLIENTE
				ht(LOCALIZACION) = _TBLCLIENTESN.PropertyNames.LOCALIZACION
				ht(PERSONA) = _TBLCLIENTESN.PropertyNames.PERSONA
				ht(SECTOR) = _TBLCLIENTESN.PropertyNames.SECTOR
				ht(FECHANACIMIENTO) = _TBLCLIENTESN.PropertyNames.FECHANACIMIENTO
				ht(CODIGOCIUDAD) = _TBLCLIENTESN.PropertyNames.CODIGOCIUDAD
				ht(CATEGORIA) = _TBLCLIENTESN.PropertyNames.CATEGORIA
				ht(CIUDADENTREGA) = _TBLCLIENTESN.PropertyNames.CIUDADENTREGA
				ht(TIPODOCUMENTO) = _TBLCLIENTESN.PropertyNames.TIPODOCUMENTO
				ht(APELLIDO1) = _TBLCLIENTESN.PropertyNames.APELLIDO1
				ht(APELLIDO2) = _TBLCLIENTESN.PropertyNames.APELLIDO2
				ht(NOMBRE1) = _TBLCLIENTESN.PropertyNames.NOMBRE1
				ht(NOMBRE2) = _TBLCLIENTESN.PropertyNames.NOMBRE2
				ht(DV) = _TBLCLIENTESN.PropertyNames.DV
				ht(SIMPLIFICADO) = _TBLCLIENTESN.PropertyNames.SIMPLIFICADO
				ht(AUTORETENEDOR) = _TBLCLIENTESN.PropertyNames.AUTORETENEDOR
				ht(DEPARTAMENTO) = _TBLCLIENTESN.PropertyNames.DEPARTAMENTO
				ht(CODMEDIOSMAGNETICOS) = _TBLCLIENTESN.PropertyNames.CODMEDIOSMAGNETICOS
				ht(NOMBRECIUDAD) = _TBLCLIENTESN.PropertyNames.NOMBRECIUDAD
				ht(FECHACREACION) = _TBLCLIENTESN.PropertyNames.FECHACREACION
				' This is the 48th entry. A column added to ColumnNames but not here would make
				' ToPropertyName return Nothing for it.
				ht(CONTADO) = _TBLCLIENTESN.PropertyNames.CONTADO

			End If
			
			' A missing key makes the Hashtable indexer return Nothing, and CType of Nothing to
			' String stays Nothing. Callers must expect Nothing rather than an exception.
			Return CType(ht(columnName), String)
	
		End Function
		
		''' <summary>
		''' This field is shared across instances and stays Nothing until the first ToPropertyName
		''' call fills it.
		''' </summary>
		Shared Private ht As HashTable = Nothing		
		
	End Class
	#End Region	
	
	#Region "PropertyNames"	
	''' <summary>
	''' Property names happen to equal the column names here, so both maps are identities. Keep the
	''' two classes separate so that renaming one side only needs its map changed.
	''' </summary>
	Public class PropertyNames
	

        ''' <summary>
        ''' These constants equal the ColumnNames values one for one. They are the keys of
        ''' ToColumnName's table.
        ''' </summary>
        Public Const NIT As String = "NIT"
        Public Const ZONA As String = "ZONA"
        Public Const RAZONSOCIAL As String = "RAZONSOCIAL"
        Public Const SEXO As String = "SEXO"
        Public Const CONTACTO As String = "CONTACTO"
        Public Const DIRECCION As String = "DIRECCION"
        Public Const CIUDAD As String = "CIUDAD"
        Public Const TELEFONOS As String = "TELEFONOS"
        Public Const TELEFONOS2 As String = "TELEFONOS2"
        Public Const FAX As String = "FAX"
        Public Const EMAIL As String = "EMAIL"
        Public Const PLAZOCREDITO As String = "PLAZOCREDITO"
        Public Const CUPOASIGNADO As String = "CUPOASIGNADO"
        Public Const PRECIOVENTA As String = "PRECIOVENTA"
        Public Const DESCUENTO As String = "DESCUENTO"
        Public Const ACTIVO As String = "ACTIVO"
        Public Const VENDEDOR As String = "VENDEDOR"
        Public Const GRANCONTRIBUYENTE As String = "GRANCONTRIBUYENTE"
        Public Const RETENEDORFUENTE As String = "RETENEDORFUENTE"
        Public Const RETENEDORICA As String = "RETENEDORICA"
        Public Const CUENTACONTABLE As String = "CUENTACONTABLE"
        Public Const REGIMENCOMUN As String = "REGIMENCOMUN"
        Public Const REGIMENSIMPLIFICADO As String = "REGIMENSIMPLIFICADO"
        Public Const DIRECCIONENTREGA As String = "DIRECCIONENTREGA"
        Public Const CLASIFICACION As String = "CLASIFICACION"
        Public Const OBSERVACIONES As String = "OBSERVACIONES"
        Public Const PAIS As String = "PAIS"
        Public Const TIPOCLIENTE As String = "TIPOCLIENTE"
        Public Const LOCALIZACION As String = "LOCALIZACION"
        Public Const PERSONA As String = "PERSONA"
        Public Const SECTOR As String = "SECTOR"
        Public Const FECHANACIMIENTO As String = "FECHANACIMIENTO"
        Public Const CODIGOCIUDAD As String = "CODIGOCIUDAD"
        Public Const CATEGORIA As String = "CATEGORIA"
        Public Const CIUDADENTREGA As String = "CIUDADENTREGA"
        Public Const TIPODOCUMENTO As String = "TIPODOCUMENTO"
        Public Const APELLIDO1 As String = "APELLIDO1"
        Public Const APELLIDO2 As String = "APELLIDO2"
        Public Const NOMBRE1 As String = "NOMBRE1"
        Public Const NOMBRE2 As String = "NOMBRE2"
        Public Const DV As String = "DV"
        Public Const SIMPLIFICADO As String = "SIMPLIFICADO"
        Public Const AUTORETENEDOR As String = "AUTORETENEDOR"
        Public Const DEPARTAMENTO As String = "DEPARTAMENTO"
        Public Const CODMEDIOSMAGNETICOS As String = "CODMEDIOSMAGNETICOS"
        Public Const NOMBRECIUDAD As String = "NOMBRECIUDAD"
        Public Const FECHACREACION As String = "FECHACREACION"
        ''' <summary>
        ''' CONTADO is the last property name. It matches the last column name.
        ''' </summary>
        Public Const CONTADO As String = "CONTADO"

        ''' <summary>
        ''' This is the reverse of ColumnNames.ToPropertyName, with the same lazy shared table,
        ''' case-sensitive lookup and Nothing for an unknown name.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            ' The table is built on first call, separately from the one in ColumnNames.
            If ht Is Nothing Then

                ' Default Hashtable comparison makes ToColumnName("nit") return Nothing while
                ' ToColumnName("NIT") returns "NIT".
                ht = new Hashtable
				
				' Inside PropertyNames, NIT refers to PropertyNames.NIT, so the key is the
				' property name and the value ColumnNames.NIT.
				ht(NIT) = _TBLCLIENTESN.ColumnNames.NIT
				ht(ZONA) = _TBLCLIENTESN.ColumnNames.ZONA
				ht(RAZONSOCIAL) = _TBLCLIENTESN.ColumnNames.RAZONSOCIAL
				ht(SEXO) = _TBLCLIENTESN.ColumnNames.SEXO
				ht(CONTACTO) = _TBLCLIENTESN.ColumnNames.CONTACTO
				ht(DIRECCION) = _TBLCLIENTESN.ColumnNames.DIRECCION
				ht(CIUDAD) = _TBLCLIENTESN.ColumnNames.CIUDAD
				ht(TELEFONOS) = _TBLCLIENTESN.ColumnNames.TELEFONOS
				ht(TELEFONOS2) = _TBLCLIENTESN.ColumnNames.TELEFONOS2
				ht(FAX) = _TBLCLIENTESN.ColumnNames.FAX
				ht(EMAIL) = _TBLCLIENTESN.ColumnNames.EMAIL
				ht(PLAZOCREDITO) = _TBLCLIENTESN.ColumnNames.PLAZOCREDITO
				ht(CUPOASIGNADO) = _TBLCLIENTESN.ColumnNames.CUPOASIGNADO
				ht(PRECIOVENTA) = _TBLCLIENTESN.ColumnNames.PRECIOVENTA
				ht(DESCUENTO) = _TBLCLIENTESN.ColumnNames.DESCUENTO
				ht(ACTIVO) = _TBLCLIENTESN.ColumnNames.ACTIVO
				ht(VENDEDOR) = _TBLCLIENTESN.ColumnNames.VENDEDOR
				ht(GRANCONTRIBUYENTE) = _TBLCLIENTESN.ColumnNames.GRANCONTRIBUYENTE
				ht(RETENEDORFUENTE) = _TBLCLIENTESN.ColumnNames.RETENEDORFUENTE
				ht(RETENEDORICA) = _TBLCLIENTESN.ColumnNames.RETENEDORICA
				ht(CUENTACONTABLE) = _TBLCLIENTESN.ColumnNames.CUENTACONTABLE
				ht(REGIMENCOMUN) = _TBLCLIENTESN.ColumnNames.REGIMENCOMUN
				ht(REGIMENSIMPLIFICADO) = _TBLCLIENTESN.ColumnNames.REGIMENSIMPLIFICADO
				ht(DIRECCIONENTREGA) = _TBLCLIENTESN.ColumnNames.DIRECCIONENTREGA
				ht(CLASIFICACION) = _TBLCLIENTESN.ColumnNames.CLASIFICACION
				ht(OBSERVACIONES) = _TBLCLIENTESN.ColumnNames.OBSERVACIONES
				ht(PAIS) = _TBLCLIENTESN.ColumnNames.PAIS
				ht(TIPOCLIENTE) = _TBLCLIENTESN.ColumnNames.TIPOCLIENTE
				ht(LOCALIZACION) = _TBLCLIENTESN.ColumnNames.LOCALIZACION
				ht(PERSONA) = _TBLCLIENTESN.ColumnNames.PERSONA
				ht(SECTOR) = _TBLCLIENTESN.ColumnNames.SECTOR
				ht(FECHANACIMIENTO) = _TBLCLIENTESN.ColumnNames.FECHANACIMIENTO
				ht(CODIGOCIUDAD) = _TBLCLIENTESN.ColumnNames.CODIGOCIUDAD
				ht(CATEGORIA) = _TBLCLIENTESN.ColumnNames.CATEGORIA
				ht(CIUDADENTREGA) = _TBLCLIENTESN.ColumnNames.CIUDADENTREGA
				ht(TIPODOCUMENTO) = _TBLCLIENTESN.ColumnNames.TIPODOCUMENTO
				ht(APELLIDO1) = _TBLCLIENTESN.ColumnNames.APELLIDO1
				ht(APELLIDO2) = _TBLCLIENTESN.ColumnNames.APELLIDO2
				ht(NOMBRE1) = _TBLCLIENTESN.ColumnNames.NOMBRE1
				ht(NOMBRE2) = _TBLCLIENTESN.ColumnNames.NOMBRE2
				ht(DV) = _TBLCLIENTESN.ColumnNames.DV
				ht(SIMPLIFICADO) = _TBLCLIENTESN.ColumnNames.SIMPLIFICADO
				ht(AUTORETENEDOR) = _TBLCLIENTESN.ColumnNames.AUTORETENEDOR
				ht(DEPARTAMENTO) = _TBLCLIENTESN.ColumnNames.DEPARTAMENTO
				ht(CODMEDIOSMAGNETICOS) = _TBLCLIENTESN.ColumnNames.CODMEDIOSMAGNETICOS
				ht(NOMBRECIUDAD) = _TBLCLIENTESN.ColumnNames.NOMBRECIUDAD
				ht(FECHACREACION) = _TBLCLIENTESN.ColumnNames.FECHACREACION
				ht(CONTADO) = _TBLCLIENTESN.ColumnNames.CONTADO

			End If
			
			' As in ToPropertyName, a missing key gives Nothing, and the CType keeps it Nothing
			' rather than raising an error.
			Return CType(ht(propertyName), String)
	
		End Function
		
		''' <summary>
		''' This is a separate shared table from the one in ColumnNames, filled on the first
		''' ToColumnName call.
		''' </summary>
		Shared Private ht As HashTable = Nothing		
		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"	
	''' <summary>
	''' These are the names of the s_ text properties, each formed as "s_" plus the property name,
	''' for code that binds to them by name.
	''' </summary>
	Public class StringPropertyNames
	
		''' <summary>
		''' Each value is "s_" followed by the property name, for example "s_NIT". It must match the
		''' name of an s_ property below.
		''' </summary>
		Public Const NIT As String = "s_NIT"
		Public Const ZONA As String = "s_ZONA"
		Public Const RAZONSOCIAL As String = "s_RAZONSOCIAL"
		Public Const SEXO As String = "s_SEXO"
		Public Const CONTACTO As String = "s_CONTACTO"
		Public Const DIRECCION As String = "s_DIRECCION"
		Public Const CIUDAD As String = "s_CIUDAD"
		Public Const TELEFONOS As String = "s_TELEFONOS"
		Public Const TELEFONOS2 As String = "s_TELEFONOS2"
		Public Const FAX As String = "s_FAX"
		Public Const EMAIL As String = "s_EMAIL"
		Public Const PLAZOCREDITO As String = "s_PLAZOCREDITO"
		Public Const CUPOASIGNADO As String = "s_CUPOASIGNADO"
		Public Const PRECIOVENTA As String = "s_PRECIOVENTA"
		Public Const DESCUENTO As String = "s_DESCUENTO"
		Public Const ACTIVO As String = "s_ACTIVO"
		Public Const VENDEDOR As String = "s_VENDEDOR"
		Public Const GRANCONTRIBUYENTE As String = "s_GRANCONTRIBUYENTE"
		Public Const RETENEDORFUENTE As String = "s_RETENEDORFUENTE"
		Public Const RETENEDORICA As String = "s_RETENEDORICA"
		Public Const CUENTACONTABLE As String = "s_CUENTACONTABLE"
		Public Const REGIMENCOMUN As String = "s_REGIMENCOMUN"
		Public Const REGIMENSIMPLIFICADO As String = "s_REGIMENSIMPLIFICADO"
		Public Const DIRECCIONENTREGA As String = "s_DIRECCIONENTREGA"
		Public Const CLASIFICACION As String = "s_CLASIFICACION"
		Public Const OBSERVACIONES As String = "s_OBSERVACIONES"
		Public Const PAIS As String = "s_PAIS"
		Public Const TIPOCLIENTE As String = "s_TIPOCLIENTE"
		Public Const LOCALIZACION As String = "s_LOCALIZACION"
		Public Const PERSONA As String = "s_PERSONA"
		Public Const SECTOR As String = "s_SECTOR"
		Public Const FECHANACIMIENTO As String = "s_FECHANACIMIENTO"
		Public Const CODIGOCIUDAD As String = "s_CODIGOCIUDAD"
		Public Const CATEGORIA As String = "s_CATEGORIA"
		Public Const CIUDADENTREGA As String = "s_CIUDADENTREGA"
		Public Const TIPODOCUMENTO As String = "s_TIPODOCUMENTO"
		Public Const APELLIDO1 As String = "s_APELLIDO1"
		Public Const APELLIDO2 As String = "s_APELLIDO2"
		Public Const NOMBRE1 As String = "s_NOMBRE1"
		Public Const NOMBRE2 As String = "s_NOMBRE2"
		Public Const DV As String = "s_DV"
		Public Const SIMPLIFICADO As String = "s_SIMPLIFICADO"
		Public Const AUTORETENEDOR As String = "s_AUTORETENEDOR"
		Public Const DEPARTAMENTO As String = "s_DEPARTAMENTO"
		Public Const CODMEDIOSMAGNETICOS As String = "s_CODMEDIOSMAGNETICOS"
		Public Const NOMBRECIUDAD As String = "s_NOMBRECIUDAD"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CONTADO As String = "s_CONTADO"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed accessors read and write the loaded row's column by name. To see or set NULL, use
		''' the matching s_ property, which checks IsColumnNull first.
		''' </summary>
		Public Overridable Property NIT As String
			Get
				' GetString reads the NIT column of the current row. The handling of a NULL value
				' is left to the base class, which is why the s_ variant checks IsColumnNull
				' first.
				Return MyBase.GetString(ColumnNames.NIT)
			End Get
			Set(ByVal Value As String)
				' The value goes straight into the NIT column. Its length is not checked here, so
				' the 20-character limit shows up only when the row is sent to the database.
				MyBase.SetString(ColumnNames.NIT, Value)
			End Set
		End Property

		''' <summary>
		''' ZONA maps to a VarChar(3) column. A longer value set here is held in the row until it is
		''' sent.
		''' </summary>
		Public Overridable Property ZONA As String
			Get
				Return MyBase.GetString(ColumnNames.ZONA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.ZONA, Value)
			End Set
		End Property

		''' <summary>
		''' RAZONSOCIAL reads and writes the row's column through the base string helpers.
		''' </summary>
		Public Overridable Property RAZONSOCIAL As String
			Get
				Return MyBase.GetString(ColumnNames.RAZONSOCIAL)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.RAZONSOCIAL, Value)
			End Set
		End Property

		''' <summary>
		''' SEXO holds a one-character value in the database. Nothing here enforces that on
		''' assignment.
		''' </summary>
		Public Overridable Property SEXO As String
			Get
				Return MyBase.GetString(ColumnNames.SEXO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.SEXO, Value)
			End Set
		End Property

		''' <summary>
		''' CONTACTO is a plain string accessor over its column.
		''' </summary>
		Public Overridable Property CONTACTO As String
			Get
				Return MyBase.GetString(ColumnNames.CONTACTO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CONTACTO, Value)
			End Set
		End Property

		''' <summary>
		''' DIRECCION is a plain string accessor over its column.
		''' </summary>
		Public Overridable Property DIRECCION As String
			Get
				Return MyBase.GetString(ColumnNames.DIRECCION)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.DIRECCION, Value)
			End Set
		End Property

		''' <summary>
		''' CIUDAD is a plain string accessor over its column.
		''' </summary>
		Public Overridable Property CIUDAD As String
			Get
				Return MyBase.GetString(ColumnNames.CIUDAD)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CIUDAD, Value)
			End Set
		End Property

		''' <summary>
		''' TELEFONOS is a plain string accessor. Its database limit is 4000 characters.
		''' </summary>
		Public Overridable Property TELEFONOS As String
			Get
				Return MyBase.GetString(ColumnNames.TELEFONOS)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.TELEFONOS, Value)
			End Set
		End Property

		''' <summary>
		''' TELEFONOS2 is a plain string accessor with the same limit as TELEFONOS.
		''' </summary>
		Public Overridable Property TELEFONOS2 As String
			Get
				Return MyBase.GetString(ColumnNames.TELEFONOS2)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.TELEFONOS2, Value)
			End Set
		End Property

		''' <summary>
		''' FAX is a plain string accessor. Its database limit is 7 characters.
		''' </summary>
		Public Overridable Property FAX As String
			Get
				Return MyBase.GetString(ColumnNames.FAX)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.FAX, Value)
			End Set
		End Property

		''' <summary>
		''' EMAIL is a plain string accessor.
		''' </summary>
		Public Overridable Property EMAIL As String
			Get
				Return MyBase.GetString(ColumnNames.EMAIL)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.EMAIL, Value)
			End Set
		End Property

		''' <summary>
		''' The Integer type here must stay in step with the Int declaration in Parameters and the
		''' column type, or values will not convert.
		''' </summary>
		Public Overridable Property PLAZOCREDITO As Integer
			Get
				' GetInteger reads the column as Integer. Use s_PLAZOCREDITO to tell NULL apart
				' from a stored value.
				Return MyBase.GetInteger(ColumnNames.PLAZOCREDITO)
			End Get
			Set(ByVal Value As Integer)
				' SetInteger writes the Integer value to the column. s_PLAZOCREDITO also ends here
				' after converting text.
				MyBase.SetInteger(ColumnNames.PLAZOCREDITO, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal here pairs with the Decimal parameter. CUPOASIGNADO, DESCUENTO, CLASIFICACION
		''' and TIPOCLIENTE all use this mapping.
		''' </summary>
		Public Overridable Property CUPOASIGNADO As Decimal
			Get
				' GetDecimal reads the column as Decimal.
				Return MyBase.GetDecimal(ColumnNames.CUPOASIGNADO)
			End Get
			Set(ByVal Value As Decimal)
				' SetDecimal writes the Decimal value. s_CUPOASIGNADO also ends here after
				' converting text.
				MyBase.SetDecimal(ColumnNames.CUPOASIGNADO, Value)
			End Set
		End Property

		''' <summary>
		''' PRECIOVENTA is stored and exposed as Integer, not Decimal, so fractional values cannot
		''' be represented through this property.
		''' </summary>
		Public Overridable Property PRECIOVENTA As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.PRECIOVENTA)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.PRECIOVENTA, Value)
			End Set
		End Property

		''' <summary>
		''' DESCUENTO is Decimal, unlike the Integer PRECIOVENTA.
		''' </summary>
		Public Overridable Property DESCUENTO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.DESCUENTO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.DESCUENTO, Value)
			End Set
		End Property

		''' <summary>
		''' ACTIVO is read and written as Integer.
		''' </summary>
		Public Overridable Property ACTIVO As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.ACTIVO)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.ACTIVO, Value)
			End Set
		End Property

		''' <summary>
		''' VENDEDOR is a string accessor over a four-character column.
		''' </summary>
		Public Overridable Property VENDEDOR As String
			Get
				Return MyBase.GetString(ColumnNames.VENDEDOR)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.VENDEDOR, Value)
			End Set
		End Property

		''' <summary>
		''' GRANCONTRIBUYENTE is an Integer accessor.
		''' </summary>
		Public Overridable Property GRANCONTRIBUYENTE As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.GRANCONTRIBUYENTE)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.GRANCONTRIBUYENTE, Value)
			End Set
		End Property

		''' <summary>
		''' RETENEDORFUENTE is an Integer accessor.
		''' </summary>
		Public Overridable Property RETENEDORFUENTE As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.RETENEDORFUENTE)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.RETENEDORFUENTE, Value)
			End Set
		End Property

		''' <summary>
		''' RETENEDORICA is an Integer accessor.
		''' </summary>
		Public Overridable Property RETENEDORICA As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.RETENEDORICA)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.RETENEDORICA, Value)
			End Set
		End Property

		''' <summary>
		''' CUENTACONTABLE is a string accessor.
		''' </summary>
		Public Overridable Property CUENTACONTABLE As String
			Get
				Return MyBase.GetString(ColumnNames.CUENTACONTABLE)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CUENTACONTABLE, Value)
			End Set
		End Property

		''' <summary>
		''' REGIMENCOMUN is an Integer accessor.
		''' </summary>
		Public Overridable Property REGIMENCOMUN As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.REGIMENCOMUN)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.REGIMENCOMUN, Value)
			End Set
		End Property

		''' <summary>
		''' REGIMENSIMPLIFICADO is an Integer accessor.
		''' </summary>
		Public Overridable Property REGIMENSIMPLIFICADO As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.REGIMENSIMPLIFICADO)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.REGIMENSIMPLIFICADO, Value)
			End Set
		End Property

		''' <summary>
		''' DIRECCIONENTREGA is a string accessor.
		''' </summary>
		Public Overridable Property DIRECCIONENTREGA As String
			Get
				Return MyBase.GetString(ColumnNames.DIRECCIONENTREGA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.DIRECCIONENTREGA, Value)
			End Set
		End Property

		''' <summary>
		''' CLASIFICACION is a Decimal accessor.
		''' </summary>
		Public Overridable Property CLASIFICACION As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.CLASIFICACION)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.CLASIFICACION, Value)
			End Set
		End Property

		''' <summary>
		''' OBSERVACIONES is a string accessor.
		''' </summary>
		Public Overridable Property OBSERVACIONES As String
			Get
				Return MyBase.GetString(ColumnNames.OBSERVACIONES)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.OBSERVACIONES, Value)
			End Set
		End Property

		''' <summary>
		''' PAIS is a string accessor.
		''' </summary>
		Public Overridable Property PAIS As String
			Get
				Return MyBase.GetString(ColumnNames.PAIS)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.PAIS, Value)
			End Set
		End Property

		''' <summary>
		''' TIPOCLIENTE is a Decimal accessor.
		''' </summary>
		Public Overridable Property TIPOCLIENTE As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.TIPOCLIENTE)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.TIPOCLIENTE, Value)
			End Set
		End Property

		''' <summary>
		''' LOCALIZACION is a string accessor.
		''' </summary>
		Public Overridable Property LOCALIZACION As String
			Get
				Return MyBase.GetString(ColumnNames.LOCALIZACION)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.LOCALIZACION, Value)
			End Set
		End Property

		''' <summary>
		''' PERSONA is a string accessor.
		''' </summary>
		Public Overridable Property PERSONA As String
			Get
				Return MyBase.GetString(ColumnNames.PERSONA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.PERSONA, Value)
			End Set
		End Property

		''' <summary>
		''' SECTOR is a string accessor.
		''' </summary>
		Public Overridable Property SECTOR As String
			Get
				Return MyBase.GetString(ColumnNames.SECTOR)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.SECTOR, Value)
			End Set
		End Property

		''' <summary>
		''' FECHANACIMIENTO is read and written as DateTime. A value set here must fall in the SQL
		''' datetime range before it is saved.
		''' </summary>
		Public Overridable Property FECHANACIMIENTO As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHANACIMIENTO)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.FECHANACIMIENTO, Value)
			End Set
		End Property

		''' <summary>
		''' CODIGOCIUDAD is a string accessor.
		''' </summary>
		Public Overridable Property CODIGOCIUDAD As String
			Get
				Return MyBase.GetString(ColumnNames.CODIGOCIUDAD)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CODIGOCIUDAD, Value)
			End Set
		End Property

		''' <summary>
		''' CATEGORIA is a string accessor.
		''' </summary>
		Public Overridable Property CATEGORIA As String
			Get
				Return MyBase.GetString(ColumnNames.CATEGORIA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CATEGORIA, Value)
			End Set
		End Property

		''' <summary>
		''' CIUDADENTREGA is a string accessor.
		''' </summary>
		Public Overridable Property CIUDADENTREGA As String
			Get
				Return MyBase.GetString(ColumnNames.CIUDADENTREGA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CIUDADENTREGA, Value)
			End Set
		End Property

		''' <summary>
		''' TIPODOCUMENTO is an Integer accessor.
		''' </summary>
		Public Overridable Property TIPODOCUMENTO As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.TIPODOCUMENTO)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.TIPODOCUMENTO, Value)
			End Set
		End Property

		''' <summary>
		''' APELLIDO1 is a string accessor.
		''' </summary>
		Public Overridable Property APELLIDO1 As String
			Get
				Return MyBase.GetString(ColumnNames.APELLIDO1)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.APELLIDO1, Value)
			End Set
		End Property

		''' <summary>
		''' APELLIDO2 is a string accessor.
		''' </summary>
		Public Overridable Property APELLIDO2 As String
			Get
				Return MyBase.GetString(ColumnNames.APELLIDO2)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.APELLIDO2, Value)
			End Set
		End Property

		''' <summary>
		''' NOMBRE1 is a string accessor.
		''' </summary>
		Public Overridable Property NOMBRE1 As String
			Get
				Return MyBase.GetString(ColumnNames.NOMBRE1)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NOMBRE1, Value)
			End Set
		End Property

		''' <summary>
		''' NOMBRE2 is a string accessor.
		''' </summary>
		Public Overridable Property NOMBRE2 As String
			Get
				Return MyBase.GetString(ColumnNames.NOMBRE2)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NOMBRE2, Value)
			End Set
		End Property

		''' <summary>
		''' DV is a string accessor over a one-character column.
		''' </summary>
		Public Overridable Property DV As String
			Get
				Return MyBase.GetString(ColumnNames.DV)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.DV, Value)
			End Set
		End Property

		''' <summary>
		''' SIMPLIFICADO is an Integer accessor.
		''' </summary>
		Public Overridable Property SIMPLIFICADO As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.SIMPLIFICADO)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.SIMPLIFICADO, Value)
			End Set
		End Property

		''' <summary>
		''' AUTORETENEDOR is an Integer accessor.
		''' </summary>
		Public Overridable Property AUTORETENEDOR As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.AUTORETENEDOR)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.AUTORETENEDOR, Value)
			End Set
		End Property

		''' <summary>
		''' DEPARTAMENTO is a string accessor.
		''' </summary>
		Public Overridable Property DEPARTAMENTO As String
			Get
				Return MyBase.GetString(ColumnNames.DEPARTAMENTO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.DEPARTAMENTO, Value)
			End Set
		End Property

		''' <summary>
		''' CODMEDIOSMAGNETICOS is a string accessor.
		''' </summary>
		Public Overridable Property CODMEDIOSMAGNETICOS As String
			Get
				Return MyBase.GetString(ColumnNames.CODMEDIOSMAGNETICOS)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CODMEDIOSMAGNETICOS, Value)
			End Set
		End Property

		''' <summary>
		''' NOMBRECIUDAD is a string accessor.
		''' </summary>
		Public Overridable Property NOMBRECIUDAD As String
			Get
				Return MyBase.GetString(ColumnNames.NOMBRECIUDAD)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NOMBRECIUDAD, Value)
			End Set
		End Property

		''' <summary>
		''' FECHACREACION is a DateTime accessor. The same range rule applies as for
		''' FECHANACIMIENTO.
		''' </summary>
		Public Overridable Property FECHACREACION As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
			End Set
		End Property

		''' <summary>
		''' CONTADO is the last Integer accessor.
		''' </summary>
		Public Overridable Property CONTADO As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.CONTADO)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.CONTADO, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' The string properties treat the empty string as database NULL in both directions.
		''' Reading a NULL column gives "", and assigning "" sets NULL, so an empty string can never
		''' be stored through them.
		''' </summary>
		Public Overridable Property s_NIT As String
			Get
				' The NULL check comes first, so GetStringAsString is reached only for a non-NULL
				' value.
				If MyBase.IsColumnNull(ColumnNames.NIT) Then
					Return String.Empty
				Else
					' A stored value is returned as text. Because a NULL also reads as "", the
					' caller cannot tell NULL from an empty stored string.
					Return MyBase.GetStringAsString(ColumnNames.NIT)
				End If
			End Get
			Set(ByVal Value As String)
				' In Visual Basic, String.Empty = Nothing is True, so assigning Nothing also sets
				' the column to NULL.
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.NIT)
				Else
					' The converted value goes through the typed property, not straight to the
					' column. A derived class that overrides NIT therefore sees writes made
					' through s_NIT as well.
					Me.NIT = MyBase.SetStringAsString(ColumnNames.NIT, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' ZONA follows the s_NIT pattern: "" reads back for NULL, and assigning "" or Nothing
		''' clears the column.
		''' </summary>
		Public Overridable Property s_ZONA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.ZONA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.ZONA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.ZONA)
				Else
					Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' RAZONSOCIAL follows the same empty-means-NULL rule.
		''' </summary>
		Public Overridable Property s_RAZONSOCIAL As String
			Get
				If MyBase.IsColumnNull(ColumnNames.RAZONSOCIAL) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.RAZONSOCIAL)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.RAZONSOCIAL)
				Else
					Me.RAZONSOCIAL = MyBase.SetStringAsString(ColumnNames.RAZONSOCIAL, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' SEXO follows the same rule. Setting "M" passes through SetStringAsString and then the
		''' SEXO setter.
		''' </summary>
		Public Overridable Property s_SEXO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.SEXO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.SEXO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.SEXO)
				Else
					Me.SEXO = MyBase.SetStringAsString(ColumnNames.SEXO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' CONTACTO follows the same empty-means-NULL pattern.
		''' </summary>
		Public Overridable Property s_CONTACTO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.CONTACTO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CONTACTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.CONTACTO)
				Else
					Me.CONTACTO = MyBase.SetStringAsString(ColumnNames.CONTACTO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' DIRECCION follows the same pattern.
		''' </summary>
		Public Overridable Property s_DIRECCION As String
			Get
				If MyBase.IsColumnNull(ColumnNames.DIRECCION) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.DIRECCION)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.DIRECCION)
				Else
					Me.DIRECCION = MyBase.SetStringAsString(ColumnNames.DIRECCION, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' CIUDAD follows the same pattern.
		''' </summary>
		Public Overridable Property s_CIUDAD As String
			Get
				If MyBase.IsColumnNull(ColumnNames.CIUDAD) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CIUDAD)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.CIUDAD)
				Else
					Me.CIUDAD = MyBase.SetStringAsString(ColumnNames.CIUDAD, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' TELEFONOS follows the same pattern.
		''' </summary>
		Public Overridable Property s_TELEFONOS As String
			Get
				If MyBase.IsColumnNull(ColumnNames.TELEFONOS) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.TELEFONOS)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.TELEFONOS)
				Else
					Me.TELEFONOS = MyBase.SetStringAsString(ColumnNames.TELEFONOS, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' TELEFONOS2 follows the same pattern.
		''' </summary>
		Public Overridable Property s_TELEFONOS2 As String
			Get
				If MyBase.IsColumnNull(ColumnNames.TELEFONOS2) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.TELEFONOS2)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.TELEFONOS2)
				Else
					Me.TELEFONOS2 = MyBase.SetStringAsString(ColumnNames.TELEFONOS2, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' FAX follows the same pattern.
		''' </summary>
		Public Overridable Property s_FAX As String
			Get
				If MyBase.IsColumnNull(ColumnNames.FAX) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.FAX)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.FAX)
				Else
					Me.FAX = MyBase.SetStringAsString(ColumnNames.FAX, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' EMAIL follows the same pattern.
		''' </summary>
		Public Overridable Property s_EMAIL As String
			Get
				If MyBase.IsColumnNull(ColumnNames.EMAIL) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.EMAIL)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.EMAIL)
				Else
					Me.EMAIL = MyBase.SetStringAsString(ColumnNames.EMAIL, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Numeric and date columns use the same empty-means-NULL rule. Any other text is converted
		''' by SetIntegerAsString, and its parsing rules decide what a value such as "30 days" does.
		''' </summary>
		Public Overridable Property s_PLAZOCREDITO As String
			Get
				' A NULL credit term reads as "". A stored 30 reads as whatever GetIntegerAsString
				' produces for 30.
				If MyBase.IsColumnNull(ColumnNames.PLAZOCREDITO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.PLAZOCREDITO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.PLAZOCREDITO)
				Else
					' The assignment goes through the typed PLAZOCREDITO property, so its
					' overrides also run for text input.
					Me.PLAZOCREDITO = MyBase.SetIntegerAsString(ColumnNames.PLAZOCREDITO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text for CUPOASIGNADO is converted by SetDecimalAsString, and the Decimal it
		''' returns is written through the typed setter.
		''' </summary>
		Public Overridable Property s_CUPOASIGNADO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.CUPOASIGNADO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.CUPOASIGNADO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.CUPOASIGNADO)
				Else
					Me.CUPOASIGNADO = MyBase.SetDecimalAsString(ColumnNames.CUPOASIGNADO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' PRECIOVENTA text is converted to Integer by SetIntegerAsString before the typed setter
		''' stores it.
		''' </summary>
		Public Overridable Property s_PRECIOVENTA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.PRECIOVENTA) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.PRECIOVENTA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.PRECIOVENTA)
				Else
					Me.PRECIOVENTA = MyBase.SetIntegerAsString(ColumnNames.PRECIOVENTA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' DESCUENTO text goes through SetDecimalAsString and then the Decimal setter.
		''' </summary>
		Public Overridable Property s_DESCUENTO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.DESCUENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.DESCUENTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.DESCUENTO)
				Else
					Me.DESCUENTO = MyBase.SetDecimalAsString(ColumnNames.DESCUENTO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' ACTIVO text goes through SetIntegerAsString. Assigning "" makes the column NULL rather
		''' than 0.
		''' </summary>
		Public Overridable Property s_ACTIVO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.ACTIVO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ACTIVO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.ACTIVO)
				Else
					Me.ACTIVO = MyBase.SetIntegerAsString(ColumnNames.ACTIVO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' VENDEDOR follows the string empty-means-NULL pattern.
		''' </summary>
		Public Overridable Property s_VENDEDOR As String
			Get
				If MyBase.IsColumnNull(ColumnNames.VENDEDOR) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.VENDEDOR)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.VENDEDOR)
				Else
					Me.VENDEDOR = MyBase.SetStringAsString(ColumnNames.VENDEDOR, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' GRANCONTRIBUYENTE text is converted to Integer. "" sets NULL.
		''' </summary>
		Public Overridable Property s_GRANCONTRIBUYENTE As String
			Get
				If MyBase.IsColumnNull(ColumnNames.GRANCONTRIBUYENTE) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.GRANCONTRIBUYENTE)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.GRANCONTRIBUYENTE)
				Else
					Me.GRANCONTRIBUYENTE = MyBase.SetIntegerAsString(ColumnNames.GRANCONTRIBUYENTE, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' RETENEDORFUENTE text is converted to Integer. "" sets NULL.
		''' </summary>
		Public Overridable Property s_RETENEDORFUENTE As String
			Get
				If MyBase.IsColumnNull(ColumnNames.RETENEDORFUENTE) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.RETENEDORFUENTE)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.RETENEDORFUENTE)
				Else
					Me.RETENEDORFUENTE = MyBase.SetIntegerAsString(ColumnNames.RETENEDORFUENTE, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' RETENEDORICA text is converted to Integer. "" sets NULL.
		''' </summary>
		Public Overridable Property s_RETENEDORICA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.RETENEDORICA) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.RETENEDORICA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.RETENEDORICA)
				Else
					Me.RETENEDORICA = MyBase.SetIntegerAsString(ColumnNames.RETENEDORICA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' CUENTACONTABLE follows the string pattern.
		''' </summary>
		Public Overridable Property s_CUENTACONTABLE As String
			Get
				If MyBase.IsColumnNull(ColumnNames.CUENTACONTABLE) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CUENTACONTABLE)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.CUENTACONTABLE)
				Else
					Me.CUENTACONTABLE = MyBase.SetStringAsString(ColumnNames.CUENTACONTABLE, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' REGIMENCOMUN text is converted to Integer. "" sets NULL.
		''' </summary>
		Public Overridable Property s_REGIMENCOMUN As String
			Get
				If MyBase.IsColumnNull(ColumnNames.REGIMENCOMUN) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.REGIMENCOMUN)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.REGIMENCOMUN)
				Else
					Me.REGIMENCOMUN = MyBase.SetIntegerAsString(ColumnNames.REGIMENCOMUN, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' REGIMENSIMPLIFICADO text is converted to Integer. "" sets NULL.
		''' </summary>
		Public Overridable Property s_REGIMENSIMPLIFICADO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.REGIMENSIMPLIFICADO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.REGIMENSIMPLIFICADO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.REGIMENSIMPLIFICADO)
				Else
					Me.REGIMENSIMPLIFICADO = MyBase.SetIntegerAsString(ColumnNames.REGIMENSIMPLIFICADO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' DIRECCIONENTREGA follows the string pattern.
		''' </summary>
		Public Overridable Property s_DIRECCIONENTREGA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.DIRECCIONENTREGA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.DIRECCIONENTREGA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.DIRECCIONENTREGA)
				Else
					Me.DIRECCIONENTREGA = MyBase.SetStringAsString(ColumnNames.DIRECCIONENTREGA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' CLASIFICACION text is converted to Decimal. "" sets NULL.
		''' </summary>
		Public Overridable Property s_CLASIFICACION As String
			Get
				If MyBase.IsColumnNull(ColumnNames.CLASIFICACION) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.CLASIFICACION)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.CLASIFICACION)
				Else
					Me.CLASIFICACION = MyBase.SetDecimalAsString(ColumnNames.CLASIFICACION, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' OBSERVACIONES follows the string pattern.
		''' </summary>
		Public Overridable Property s_OBSERVACIONES As String
			Get
				If MyBase.IsColumnNull(ColumnNames.OBSERVACIONES) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONES)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.OBSERVACIONES)
				Else
					Me.OBSERVACIONES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONES, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' PAIS follows the string pattern.
		''' </summary>
		Public Overridable Property s_PAIS As String
			Get
				If MyBase.IsColumnNull(ColumnNames.PAIS) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.PAIS)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.PAIS)
				Else
					Me.PAIS = MyBase.SetStringAsString(ColumnNames.PAIS, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' TIPOCLIENTE text is converted to Decimal. "" sets NULL.
		''' </summary>
		Public Overridable Property s_TIPOCLIENTE As String
			Get
				If MyBase.IsColumnNull(ColumnNames.TIPOCLIENTE) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.TIPOCLIENTE)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.TIPOCLIENTE)
				Else
					Me.TIPOCLIENTE = MyBase.SetDecimalAsString(ColumnNames.TIPOCLIENTE, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' LOCALIZACION follows the string pattern.
		''' </summary>
		Public Overridable Property s_LOCALIZACION As String
			Get
				If MyBase.IsColumnNull(ColumnNames.LOCALIZACION) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.LOCALIZACION)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.LOCALIZACION)
				Else
					Me.LOCALIZACION = MyBase.SetStringAsString(ColumnNames.LOCALIZACION, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' PERSONA follows the string pattern.
		''' </summary>
		Public Overridable Property s_PERSONA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.PERSONA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.PERSONA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.PERSONA)
				Else
					Me.PERSONA = MyBase.SetStringAsString(ColumnNames.PERSONA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' SECTOR follows the string pattern.
		''' </summary>
		Public Overridable Property s_SECTOR As String
			Get
				If MyBase.IsColumnNull(ColumnNames.SECTOR) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.SECTOR)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.SECTOR)
				Else
					Me.SECTOR = MyBase.SetStringAsString(ColumnNames.SECTOR, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' The date text is converted by SetDateTimeAsString, so the accepted format is the one
		''' that method uses, not one fixed here.
		''' </summary>
		Public Overridable Property s_FECHANACIMIENTO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.FECHANACIMIENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.FECHANACIMIENTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.FECHANACIMIENTO)
				Else
					Me.FECHANACIMIENTO = MyBase.SetDateTimeAsString(ColumnNames.FECHANACIMIENTO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' CODIGOCIUDAD follows the string pattern.
		''' </summary>
		Public Overridable Property s_CODIGOCIUDAD As String
			Get
				If MyBase.IsColumnNull(ColumnNames.CODIGOCIUDAD) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CODIGOCIUDAD)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.CODIGOCIUDAD)
				Else
					Me.CODIGOCIUDAD = MyBase.SetStringAsString(ColumnNames.CODIGOCIUDAD, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' CATEGORIA follows the string pattern.
		''' </summary>
		Public Overridable Property s_CATEGORIA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.CATEGORIA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CATEGORIA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.CATEGORIA)
				Else
					Me.CATEGORIA = MyBase.SetStringAsString(ColumnNames.CATEGORIA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' CIUDADENTREGA follows the string pattern.
		''' </summary>
		Public Overridable Property s_CIUDADENTREGA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.CIUDADENTREGA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CIUDADENTREGA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.CIUDADENTREGA)
				Else
					Me.CIUDADENTREGA = MyBase.SetStringAsString(ColumnNames.CIUDADENTREGA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' TIPODOCUMENTO text is converted to Integer. "" sets NULL.
		''' </summary>
		Public Overridable Property s_TIPODOCUMENTO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.TIPODOCUMENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.TIPODOCUMENTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.TIPODOCUMENTO)
				Else
					Me.TIPODOCUMENTO = MyBase.SetIntegerAsString(ColumnNames.TIPODOCUMENTO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' APELLIDO1 follows the string pattern.
		''' </summary>
		Public Overridable Property s_APELLIDO1 As String
			Get
				If MyBase.IsColumnNull(ColumnNames.APELLIDO1) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.APELLIDO1)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.APELLIDO1)
				Else
					Me.APELLIDO1 = MyBase.SetStringAsString(ColumnNames.APELLIDO1, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' APELLIDO2 follows the string pattern.
		''' </summary>
		Public Overridable Property s_APELLIDO2 As String
			Get
				If MyBase.IsColumnNull(ColumnNames.APELLIDO2) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.APELLIDO2)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.APELLIDO2)
				Else
					Me.APELLIDO2 = MyBase.SetStringAsString(ColumnNames.APELLIDO2, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' NOMBRE1 follows the string pattern.
		''' </summary>
		Public Overridable Property s_NOMBRE1 As String
			Get
				If MyBase.IsColumnNull(ColumnNames.NOMBRE1) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NOMBRE1)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.NOMBRE1)
				Else
					Me.NOMBRE1 = MyBase.SetStringAsString(ColumnNames.NOMBRE1, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' NOMBRE2 follows the string pattern.
		''' </summary>
		Public Overridable Property s_NOMBRE2 As String
			Get
				If MyBase.IsColumnNull(ColumnNames.NOMBRE2) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NOMBRE2)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.NOMBRE2)
				Else
					Me.NOMBRE2 = MyBase.SetStringAsString(ColumnNames.NOMBRE2, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' DV follows the string pattern.
		''' </summary>
		Public Overridable Property s_DV As String
			Get
				If MyBase.IsColumnNull(ColumnNames.DV) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.DV)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.DV)
				Else
					Me.DV = MyBase.SetStringAsString(ColumnNames.DV, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' SIMPLIFICADO text is converted to Integer. "" sets NULL.
		''' </summary>
		Public Overridable Property s_SIMPLIFICADO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.SIMPLIFICADO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.SIMPLIFICADO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.SIMPLIFICADO)
				Else
					Me.SIMPLIFICADO = MyBase.SetIntegerAsString(ColumnNames.SIMPLIFICADO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' AUTORETENEDOR text is converted to Integer. "" sets NULL.
		''' </summary>
		Public Overridable Property s_AUTORETENEDOR As String
			Get
				If MyBase.IsColumnNull(ColumnNames.AUTORETENEDOR) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.AUTORETENEDOR)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.AUTORETENEDOR)
				Else
					Me.AUTORETENEDOR = MyBase.SetIntegerAsString(ColumnNames.AUTORETENEDOR, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' DEPARTAMENTO follows the string pattern.
		''' </summary>
		Public Overridable Property s_DEPARTAMENTO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.DEPARTAMENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.DEPARTAMENTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.DEPARTAMENTO)
				Else
					Me.DEPARTAMENTO = MyBase.SetStringAsString(ColumnNames.DEPARTAMENTO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' CODMEDIOSMAGNETICOS follows the string pattern.
		''' </summary>
		Public Overridable Property s_CODMEDIOSMAGNETICOS As String
			Get
				If MyBase.IsColumnNull(ColumnNames.CODMEDIOSMAGNETICOS) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CODMEDIOSMAGNETICOS)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.CODMEDIOSMAGNETICOS)
				Else
					Me.CODMEDIOSMAGNETICOS = MyBase.SetStringAsString(ColumnNames.CODMEDIOSMAGNETICOS, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' NOMBRECIUDAD follows the string pattern.
		''' </summary>
		Public Overridable Property s_NOMBRECIUDAD As String
			Get
				If MyBase.IsColumnNull(ColumnNames.NOMBRECIUDAD) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NOMBRECIUDAD)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.NOMBRECIUDAD)
				Else
					Me.NOMBRECIUDAD = MyBase.SetStringAsString(ColumnNames.NOMBRECIUDAD, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' FECHACREACION text is parsed by SetDateTimeAsString and stored through the DateTime
		''' setter. "" sets NULL.
		''' </summary>
		Public Overridable Property s_FECHACREACION As String
			Get
				If MyBase.IsColumnNull(ColumnNames.FECHACREACION) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.FECHACREACION)
				Else
					Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' CONTADO is the last s_ property. Its text is converted to Integer, and "" sets NULL.
		''' </summary>
		Public Overridable Property s_CONTADO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.CONTADO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.CONTADO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.CONTADO)
				Else
					Me.CONTADO = MyBase.SetIntegerAsString(ColumnNames.CONTADO, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
	''' <summary>
	''' Created on first use and kept until FlushData clears it. Conditions therefore accumulate
	''' across reads until WhereClauseReset or FlushData.
	''' </summary>
	Public ReadOnly Property Where As WhereClause 
		Get
			' The clause is built once per entity and kept, so successive "Where.X" reads share
			' one set of cached conditions.
			If _whereClause Is Nothing Then
				' Me is passed as the BusinessEntity, so every condition lands in this entity's
				' Query.
				_whereClause = New WhereClause(Me)
			End If
			' The same clause object is returned until FlushData sets the field to Nothing.
			Return _whereClause
		End Get
	End Property

	''' <summary>
	''' Only the Where property assigns this field, and only FlushData clears it.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
	''' <summary>
	''' Created on first use and cleared by FlushData, like Where.
	''' </summary>
	Public ReadOnly Property Aggregate As AggregateClause 
		Get
			' The aggregate clause is also built once and kept until FlushData.
			If _aggregateClause Is Nothing Then
				' Passing Me ties the aggregate clause to this entity's Query, the same one the
				' WHERE clause uses.
				_aggregateClause = New AggregateClause(Me)
			End If
			' The same aggregate clause is returned on each read until it is flushed.
			Return _aggregateClause
		End Get
	End Property

	''' <summary>
	''' Only the Aggregate property assigns this field, and only FlushData clears it.
	''' </summary>
	Private _aggregateClause As AggregateClause = Nothing
#End Region	

	''' <summary>
	''' The insert procedure receives every column, NIT included. Nothing here reads a value back
	''' from the procedure into the row.
	''' </summary>
	Protected Overrides Function GetInsertCommand() as IDbCommand
	
		' A new command is built on each call. Its parameters therefore belong to this command
		' alone, as required for SqlParameter objects.
		Dim cmd as SqlCommand = New SqlCommand()
		' With StoredProcedure, CommandText is taken as a procedure name, not as SQL text.
		cmd.CommandType = CommandType.StoredProcedure
		' The procedure name is formed like those in the Load functions, with the suffix "Insert".
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCLIENTESNInsert]" 
		
		' This adds all 48 column parameters, each bound to its source column.
		CreateParameters(cmd)
		
        ' Only the command type, text and parameters are set here.
        Return cmd 
		
	End Function	
 
	''' <summary>
	''' Update sends the full column set, not only changed columns. The procedure overwrites every
	''' column of the row matched by the NIT it receives.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() as IDbCommand
	
		' Each call builds a separate command, so update parameters are never shared with the
		' insert command.
		Dim cmd as SqlCommand = New SqlCommand()
		' The command is a stored procedure call, as for insert.
		cmd.CommandType = CommandType.StoredProcedure
		' The name ends in "Update". Otherwise it is built like the insert name.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCLIENTESNUpdate]" 
		
		' Update receives the same 48 parameters as insert, all taken from the Current row values.
		CreateParameters(cmd)
				
		' Only the type, text and parameters are set before the command is returned.
		Return cmd 
	
	End Function	
	
	''' <summary>
	''' Delete sends only the key. The procedure identifies the row by NIT alone, taken from the
	''' row's Current version like every parameter here.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() as IDbCommand
	
		' The delete command is built fresh on each call, like the others.
		Dim cmd as SqlCommand = New SqlCommand()
		' Delete is also a stored procedure call.
		cmd.CommandType = CommandType.StoredProcedure
		' The name ends in "Delete". The prefix and brackets follow the other commands.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCLIENTESNDelete]" 

		' The delete command carries only this one parameter.
		Dim p As SqlParameter
		' Add returns the same SqlParameter it was given, so the next two lines configure the
		' parameter now held by the command.
		p = cmd.Parameters.Add(Parameters.NIT)
		' SourceColumn ties the parameter to the NIT column of each row the adapter processes.
		p.SourceColumn = ColumnNames.NIT
		' Current is set explicitly, as in CreateParameters, rather than relying on the
		' parameter's default version.
		p.SourceVersion = DataRowVersion.Current
	

        ' The delete command goes back with one parameter bound to NIT.
        Return cmd 
	
	End Function
	
	''' <summary>
	''' The insert and update commands share this set, so both stored procedures must declare all 48
	''' parameters under these names. With CommandType.StoredProcedure, SqlClient binds parameters
	''' by name, so the order they are added in does not matter.
	''' </summary>
	Private Sub CreateParameters(cmd As SqlCommand)
	
		' The variable p is reused for each parameter. Each Add returns the newly added parameter
		' for configuration.
		Dim p As SqlParameter
		' The SourceColumn tells the adapter which DataTable column fills the parameter for each
		' row. Current means the row's edited values are sent, and this includes NIT itself.
		p = cmd.Parameters.Add(Parameters.NIT)
		p.SourceColumn = ColumnNames.NIT
		p.SourceVersion = DataRowVersion.Current

		' ZONA is bound to its column. Each Parameters read gives a new SqlParameter, so the
		' insert and update commands each get their own.
		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current

		' RAZONSOCIAL is bound the same way.
		p = cmd.Parameters.Add(Parameters.RAZONSOCIAL)
		p.SourceColumn = ColumnNames.RAZONSOCIAL
		p.SourceVersion = DataRowVersion.Current

		' SEXO is bound to its column using the Current version.
		p = cmd.Parameters.Add(Parameters.SEXO)
		p.SourceColumn = ColumnNames.SEXO
		p.SourceVersion = DataRowVersion.Current

		' CONTACTO is bound to its column.
		p = cmd.Parameters.Add(Parameters.CONTACTO)
		p.SourceColumn = ColumnNames.CONTACTO
		p.SourceVersion = DataRowVersion.Current

		' DIRECCION is bound to its column.
		p = cmd.Parameters.Add(Parameters.DIRECCION)
		p.SourceColumn = ColumnNames.DIRECCION
		p.SourceVersion = DataRowVersion.Current

		' CIUDAD is bound to its column.
		p = cmd.Parameters.Add(Parameters.CIUDAD)
		p.SourceColumn = ColumnNames.CIUDAD
		p.SourceVersion = DataRowVersion.Current

		' TELEFONOS is bound to its column.
		p = cmd.Parameters.Add(Parameters.TELEFONOS)
		p.SourceColumn = ColumnNames.TELEFONOS
		p.SourceVersion = DataRowVersion.Current

		' TELEFONOS2 is bound to its column.
		p = cmd.Parameters.Add(Parameters.TELEFONOS2)
		p.SourceColumn = ColumnNames.TELEFONOS2
		p.SourceVersion = DataRowVersion.Current

		' FAX is bound to its column. Values longer than 7 characters are cut when sent.
		p = cmd.Parameters.Add(Parameters.FAX)
		p.SourceColumn = ColumnNames.FAX
		p.SourceVersion = DataRowVersion.Current

		' EMAIL is bound to its column.
		p = cmd.Parameters.Add(Parameters.EMAIL)
		p.SourceColumn = ColumnNames.EMAIL
		p.SourceVersion = DataRowVersion.Current

		' PLAZOCREDITO is bound as an Int parameter.
		p = cmd.Parameters.Add(Parameters.PLAZOCREDITO)
		p.SourceColumn = ColumnNames.PLAZOCREDITO
		p.SourceVersion = DataRowVersion.Current

		' CUPOASIGNADO is bound as a Decimal parameter.
		p = cmd.Parameters.Add(Parameters.CUPOASIGNADO)
		p.SourceColumn = ColumnNames.CUPOASIGNADO
		p.SourceVersion = DataRowVersion.Current

		' PRECIOVENTA is bound as an Int parameter.
		p = cmd.Parameters.Add(Parameters.PRECIOVENTA)
		p.SourceColumn = ColumnNames.PRECIOVENTA
		p.SourceVersion = DataRowVersion.Current

		' DESCUENTO is bound as a Decimal parameter.
		p = cmd.Parameters.Add(Parameters.DESCUENTO)
		p.SourceColumn = ColumnNames.DESCUENTO
		p.SourceVersion = DataRowVersion.Current

		' ACTIVO is bound as an Int parameter.
		p = cmd.Parameters.Add(Parameters.ACTIVO)
		p.SourceColumn = ColumnNames.ACTIVO
		p.SourceVersion = DataRowVersion.Current

		' VENDEDOR is bound to its four-character column.
		p = cmd.Parameters.Add(Parameters.VENDEDOR)
		p.SourceColumn = ColumnNames.VENDEDOR
		p.SourceVersion = DataRowVersion.Current

		' GRANCONTRIBUYENTE is bound as Int.
		p = cmd.Parameters.Add(Parameters.GRANCONTRIBUYENTE)
		p.SourceColumn = ColumnNames.GRANCONTRIBUYENTE
		p.SourceVersion = DataRowVersion.Current

		' RETENEDORFUENTE is bound as Int.
		p = cmd.Parameters.Add(Parameters.RETENEDORFUENTE)
		p.SourceColumn = ColumnNames.RETENEDORFUENTE
		p.SourceVersion = DataRowVersion.Current

		' RETENEDORICA is bound as Int.
		p = cmd.Parameters.Add(Parameters.RETENEDORICA)
		p.SourceColumn = ColumnNames.RETENEDORICA
		p.SourceVersion = DataRowVersion.Current

		' CUENTACONTABLE is bound to its column.
		p = cmd.Parameters.Add(Parameters.CUENTACONTABLE)
		p.SourceColumn = ColumnNames.CUENTACONTABLE
		p.SourceVersion = DataRowVersion.Current

		' REGIMENCOMUN is bound as Int.
		p = cmd.Parameters.Add(Parameters.REGIMENCOMUN)
		p.SourceColumn = ColumnNames.REGIMENCOMUN
		p.SourceVersion = DataRowVersion.Current

		' REGIMENSIMPLIFICADO is bound as Int.
		p = cmd.Parameters.Add(Parameters.REGIMENSIMPLIFICADO)
		p.SourceColumn = ColumnNames.REGIMENSIMPLIFICADO
		p.SourceVersion = DataRowVersion.Current

		' DIRECCIONENTREGA is bound to its 30-character column.
		p = cmd.Parameters.Add(Parameters.DIRECCIONENTREGA)
		p.SourceColumn = ColumnNames.DIRECCIONENTREGA
		p.SourceVersion = DataRowVersion.Current

		' CLASIFICACION is bound as Decimal.
		p = cmd.Parameters.Add(Parameters.CLASIFICACION)
		p.SourceColumn = ColumnNames.CLASIFICACION
		p.SourceVersion = DataRowVersion.Current

		' OBSERVACIONES is bound to its column.
		p = cmd.Parameters.Add(Parameters.OBSERVACIONES)
		p.SourceColumn = ColumnNames.OBSERVACIONES
		p.SourceVersion = DataRowVersion.Current

		' PAIS is bound to its column.
		p = cmd.Parameters.Add(Parameters.PAIS)
		p.SourceColumn = ColumnNames.PAIS
		p.SourceVersion = DataRowVersion.Current

		' TIPOCLIENTE is bound as Decimal.
		p = cmd.Parameters.Add(Parameters.TIPOCLIENTE)
		p.SourceColumn = ColumnNames.TIPOCLIENTE
		p.SourceVersion = DataRowVersion.Current

		' LOCALIZACION is bound to its column.
		p = cmd.Parameters.Add(Parameters.LOCALIZACION)
		p.SourceColumn = ColumnNames.LOCALIZACION
		p.SourceVersion = DataRowVersion.Current

		' PERSONA is bound to its column.
		p = cmd.Parameters.Add(Parameters.PERSONA)
		p.SourceColumn = ColumnNames.PERSONA
		p.SourceVersion = DataRowVersion.Current

		' SECTOR is bound to its column.
		p = cmd.Parameters.Add(Parameters.SECTOR)
		p.SourceColumn = ColumnNames.SECTOR
		p.SourceVersion = DataRowVersion.Current

		' FECHANACIMIENTO is bound as DateTime. A row whose value is outside the SQL datetime
		' range fails when it is sent.
		p = cmd.Parameters.Add(Parameters.FECHANACIMIENTO)
		p.SourceColumn = ColumnNames.FECHANACIMIENTO
		p.SourceVersion = DataRowVersion.Current

		' CODIGOCIUDAD is bound to its column.
		p = cmd.Parameters.Add(Parameters.CODIGOCIUDAD)
		p.SourceColumn = ColumnNames.CODIGOCIUDAD
		p.SourceVersion = DataRowVersion.Current

		' CATEGORIA is bound to its column.
		p = cmd.Parameters.Add(Parameters.CATEGORIA)
		p.SourceColumn = ColumnNames.CATEGORIA
		p.SourceVersion = DataRowVersion.Current

		' CIUDADENTREGA is bound to its 18-character column.
		p = cmd.Parameters.Add(Parameters.CIUDADENTREGA)
		p.SourceColumn = ColumnNames.CIUDADENTREGA
		p.SourceVersion = DataRowVersion.Current

		' TIPODOCUMENTO is bound as Int.
		p = cmd.Parameters.Add(Parameters.TIPODOCUMENTO)
		p.SourceColumn = ColumnNames.TIPODOCUMENTO
		p.SourceVersion = DataRowVersion.Current

		' APELLIDO1 is bound to its column.
		p = cmd.Parameters.Add(Parameters.APELLIDO1)
		p.SourceColumn = ColumnNames.APELLIDO1
		p.SourceVersion = DataRowVersion.Current

		' APELLIDO2 is bound to its column.
		p = cmd.Parameters.Add(Parameters.APELLIDO2)
		p.SourceColumn = ColumnNames.APELLIDO2
		p.SourceVersion = DataRowVersion.Current

		' NOMBRE1 is bound to its column.
		p = cmd.Parameters.Add(Parameters.NOMBRE1)
		p.SourceColumn = ColumnNames.NOMBRE1
		p.SourceVersion = DataRowVersion.Current

		' NOMBRE2 is bound to its column.
		p = cmd.Parameters.Add(Parameters.NOMBRE2)
		p.SourceColumn = ColumnNames.NOMBRE2
		p.SourceVersion = DataRowVersion.Current

		' DV is bound to its one-character column.
		p = cmd.Parameters.Add(Parameters.DV)
		p.SourceColumn = ColumnNames.DV
		p.SourceVersion = DataRowVersion.Current

		' SIMPLIFICADO is bound as Int.
		p = cmd.Parameters.Add(Parameters.SIMPLIFICADO)
		p.SourceColumn = ColumnNames.SIMPLIFICADO
		p.SourceVersion = DataRowVersion.Current

		' AUTORETENEDOR is bound as Int.
		p = cmd.Parameters.Add(Parameters.AUTORETENEDOR)
		p.SourceColumn = ColumnNames.AUTORETENEDOR
		p.SourceVersion = DataRowVersion.Current

		' DEPARTAMENTO is bound to its column.
		p = cmd.Parameters.Add(Parameters.DEPARTAMENTO)
		p.SourceColumn = ColumnNames.DEPARTAMENTO
		p.SourceVersion = DataRowVersion.Current

		' CODMEDIOSMAGNETICOS is bound to its column.
		p = cmd.Parameters.Add(Parameters.CODMEDIOSMAGNETICOS)
		p.SourceColumn = ColumnNames.CODMEDIOSMAGNETICOS
		p.SourceVersion = DataRowVersion.Current

		' NOMBRECIUDAD is bound to its column.
		p = cmd.Parameters.Add(Parameters.NOMBRECIUDAD)
		p.SourceColumn = ColumnNames.NOMBRECIUDAD
		p.SourceVersion = DataRowVersion.Current

		' FECHACREACION is bound as DateTime.
		p = cmd.Parameters.Add(Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current

		' CONTADO is the 48th and last parameter. A column added to the table also needs a binding
		' here, or neither insert nor update will send it.
		p = cmd.Parameters.Add(Parameters.CONTADO)
		p.SourceColumn = ColumnNames.CONTADO
		p.SourceVersion = DataRowVersion.Current

	End Sub
	
End Class
