' Maps the ensamble1 table onto a MyGeneration dOOdads SqlClientEntity, so rows can be loaded,
' read, edited and saved through stored procedures whose names join SchemaStoredProcedure with a
' fixed suffix. Typed properties read and write columns through the base Get and Set helpers. The
' s_ properties wrap the same columns as text, with an empty string standing for a database null.
' Where and Aggregate hand out parameters that are registered on the entity's Query as soon as
' they are read, and FlushData drops both objects so the next query starts with empty caches. The
' Parameters factory and the ColumnNames constants are shared by loading, filtering and the
' insert, update and delete commands, so each column's SQL type and name are defined once.
#Region "Namespaces"
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' MustInherit, so it cannot be created directly. A derived class is instantiated and inherits all
''' the loading, filtering and save logic below.
''' </summary>
Public MustInherit Class _ensamble1
    Inherits SqlClientEntity

	''' <summary>
	''' QuerySource and MappingName are both set to ensamble1 in the constructor, so they are in
	''' place before any load, query or save can run.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "ensamble1"
		Me.MappingName = "ensamble1"
	End Sub

	''' <summary>
	''' Adds no column defaults of its own, so a new row holds only what the base AddNew puts there.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' Clears the cached Where and Aggregate objects before the base flush. The next read of Where
	''' or Aggregate then builds a new object with empty per-column caches, instead of returning
	''' parameters taken for an earlier query.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
	
	''' <summary>
	''' Calls the LoadAll procedure with a Nothing parameter dictionary, so it passes no arguments,
	''' and returns the Boolean that LoadFromSql gives back.
	''' </summary>
	Public Function LoadAll() As Boolean
		Dim parameters As ListDictionary = nothing
	
    	
		' The brackets wrap the schema prefix and the procedure name together, so whatever
		' SchemaStoredProcedure holds becomes part of one bracketed name.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ensamble1LoadAll]", parameters, CommandType.StoredProcedure)
		
	End Function

	Public Overridable Function LoadByPrimaryKey(Numero As String) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		' The dictionary key is a SqlParameter object from the factory, not a name, and the value
		' is the raw string passed in.
		parameters.Add(_ensamble1.Parameters.Numero, Numero)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ensamble1LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	Protected class Parameters 
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Referencia As SqlParameter
			Get
				Return New SqlParameter("@Referencia", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
			End Get
		End Property
		
		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property TRASLADO_PYG As SqlParameter
			Get
				Return New SqlParameter("@TRASLADO_PYG", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
			Get
				Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.Char, 8)
			End Get
		End Property
		
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' Only a size of 0 is given here; no precision or scale is set on this Decimal
				' parameter.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CodigoConsecutivo As SqlParameter
			Get
				Return New SqlParameter("@CodigoConsecutivo", SqlDbType.VarChar, 12)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Table column names, used as keys for the base Get and Set helpers and as SourceColumn in the
	''' commands. Five of them differ from their property names only by a lower-case first letter
	''' (numero, referencia, anulado, descripcion, valor). The other four are spelled exactly like
	''' their properties.
	''' </summary>
	Public class ColumnNames
		
		Public Const Numero As String = "numero"
		Public Const Referencia As String = "referencia"
		Public Const Anulado As String = "anulado"
		Public Const Descripcion As String = "descripcion"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const Valor As String = "valor"
		Public Const CodigoConsecutivo As String = "CodigoConsecutivo"

		''' <summary>
		''' Turns a column name into a property name through a shared Hashtable filled on the first
		''' call. The lookup is case-sensitive: "numero" gives "Numero", but "Numero" finds no key
		''' and returns Nothing, as does any name outside the nine columns.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable

				ht(Numero) = "Numero"
				ht(Referencia) = "Referencia"
				ht(Anulado) = "Anulado"
				ht(Descripcion) = "Descripcion"
				' For these four columns the property name equals the column name, so the constant
				' serves as both key and value.
				ht(FECHACREACION) = FECHACREACION
				ht(TRASLADO_PYG) = TRASLADO_PYG
				ht(CLAVEUSUARIO) = CLAVEUSUARIO
				ht(Valor) = "Valor"
				ht(CodigoConsecutivo) = CodigoConsecutivo

			End If
			
			Return CType(ht(columnName), String)
			
		End Function
		
		
		''' <summary>
		''' Shared by all instances. It stays Nothing until the first ToPropertyName call fills it
		''' and is not rebuilt afterwards.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class	
	#End Region	
	
	#Region "PropertyNames"
	Public class PropertyNames
		
		Public Const Numero As String = "Numero"
		Public Const Referencia As String = "Referencia"
		Public Const Anulado As String = "Anulado"
		Public Const Descripcion As String = "Descripcion"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const Valor As String = "Valor"
		Public Const CodigoConsecutivo As String = "CodigoConsecutivo"

		''' <summary>
		''' The reverse of ToPropertyName, with its own lazily filled table. ToColumnName("Valor")
		''' gives "valor", while a name in the wrong case or outside the nine constants gives
		''' Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable

				' These values are literals rather than ColumnNames constants, so renaming a
				' column means changing both ColumnNames and these strings.
				ht(Numero) = "numero"
				ht(Referencia) = "referencia"
				ht(Anulado) = "anulado"
				ht(Descripcion) = "descripcion"
				ht(FECHACREACION) = FECHACREACION
				ht(TRASLADO_PYG) = TRASLADO_PYG
				ht(CLAVEUSUARIO) = CLAVEUSUARIO
				ht(Valor) = "valor"
				ht(CodigoConsecutivo) = CodigoConsecutivo

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		
		''' <summary>
		''' Kept apart from the ColumnNames table, so each direction is built on its own first use.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class	
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the text-valued properties: each is the property name with "s_" in front, for
	''' example "s_Valor" for Valor.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Numero As String = "s_Numero"
		Public Const Referencia As String = "s_Referencia"
		Public Const Anulado As String = "s_Anulado"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const Valor As String = "s_Valor"
		Public Const CodigoConsecutivo As String = "s_CodigoConsecutivo"

	End Class	
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Every typed property reads and writes the current row through a base helper keyed by the
		''' matching ColumnNames constant. The helper chosen, GetString, GetInteger, GetDateTime or
		''' GetDecimal, sets the .NET type the caller sees.
		''' </summary>
		Public Overridable Property Numero As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		Public Overridable Property Referencia As String
			Get
				Return MyBase.GetString(ColumnNames.Referencia)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Referencia, Value)
			End Set
		End Property

		Public Overridable Property Anulado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(Value As Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
			End Set
		End Property

		Public Overridable Property Descripcion As String
			Get
				Return MyBase.GetString(ColumnNames.Descripcion)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Descripcion, Value)
			End Set
		End Property

		''' <summary>
		''' How a null date is returned is left to GetDateTime. Code that may meet nulls can use
		''' s_FECHACREACION, which checks IsColumnNull first.
		''' </summary>
		Public Overridable Property FECHACREACION As Date
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
			End Get
			Set(Value As Date)
				MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
			End Set
		End Property

		Public Overridable Property TRASLADO_PYG As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.TRASLADO_PYG)
			End Get
			Set(Value As Integer)
				MyBase.SetInteger(ColumnNames.TRASLADO_PYG, Value)
			End Set
		End Property

		Public Overridable Property CLAVEUSUARIO As String
			Get
				Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
			End Set
		End Property

		Public Overridable Property Valor As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
		End Property

		Public Overridable Property CodigoConsecutivo As String
			Get
				Return MyBase.GetString(ColumnNames.CodigoConsecutivo)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.CodigoConsecutivo, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' The getter checks IsColumnNull first and returns an empty string for a null column, so a
		''' null and empty text read the same. The setter treats an empty string as a request for
		''' null; since VB string equality counts Nothing as equal to String.Empty, assigning
		''' Nothing also nulls the column. Any other text goes through the base conversion helper,
		''' and the value it returns is stored through the typed Numero property.
		''' </summary>
		Public Overridable Property s_Numero As String
			Get
				If MyBase.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.Numero)
				Else
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Referencia As String
			Get
				If MyBase.IsColumnNull(ColumnNames.Referencia) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Referencia)
				End If
			End Get
			Set(Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.Referencia)
				Else
					Me.Referencia = MyBase.SetStringAsString(ColumnNames.Referencia, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' The text is converted by SetIntegerAsString before the typed Anulado setter runs. If
		''' that conversion throws on text it cannot parse, the assignment through Anulado never
		''' happens.
		''' </summary>
		Public Overridable Property s_Anulado As String
			Get
				If MyBase.IsColumnNull(ColumnNames.Anulado) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
				End If
			End Get
			Set(Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.Anulado)
				Else
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Descripcion As String
			Get
				If MyBase.IsColumnNull(ColumnNames.Descripcion) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Descripcion)
				End If
			End Get
			Set(Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.Descripcion)
				Else
					Me.Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Dates go through GetDateTimeAsString and SetDateTimeAsString, so the text format
		''' accepted and produced is whatever those base helpers use.
		''' </summary>
		Public Overridable Property s_FECHACREACION As String
			Get
				If MyBase.IsColumnNull(ColumnNames.FECHACREACION) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
				End If
			End Get
			Set(Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.FECHACREACION)
				Else
					Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_TRASLADO_PYG As String
			Get
				If MyBase.IsColumnNull(ColumnNames.TRASLADO_PYG) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.TRASLADO_PYG)
				End If
			End Get
			Set(Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.TRASLADO_PYG)
				Else
					Me.TRASLADO_PYG = MyBase.SetIntegerAsString(ColumnNames.TRASLADO_PYG, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CLAVEUSUARIO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.CLAVEUSUARIO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CLAVEUSUARIO)
				End If
			End Get
			Set(Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.CLAVEUSUARIO)
				Else
					Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same null handling as the other s_ properties. The decimal text is converted by
		''' SetDecimalAsString before reaching the typed Valor setter.
		''' </summary>
		Public Overridable Property s_Valor As String
			Get
				If MyBase.IsColumnNull(ColumnNames.Valor) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Valor)
				End If
			End Get
			Set(Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.Valor)
				Else
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CodigoConsecutivo As String
			Get
				If MyBase.IsColumnNull(ColumnNames.CodigoConsecutivo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CodigoConsecutivo)
				End If
			End Get
			Set(Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.CodigoConsecutivo)
				Else
					Me.CodigoConsecutivo = MyBase.SetStringAsString(ColumnNames.CodigoConsecutivo, Value)
				End If
			End Set
		End Property


	#End Region  	
	
	#Region "Where Clause"
    ''' <summary>
    ''' Builds filter conditions on the owning entity's Query. Each column property caches the first
    ''' WhereParameter it gets from TearOff, so reading Where.Valor again returns the same object
    ''' and adds only one condition for that column. For a second condition on the same column, such
    ''' as the other end of a range, read TearOff.Valor, which registers a new parameter on every
    ''' read.
    ''' </summary>
    Public class WhereClause

        ''' <summary>
        ''' The entity is kept as a BusinessEntity so the tear-off can reach its Query.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' Created once per clause. It holds only a back reference and keeps no per-column state.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        #Region "TearOff's"
        ''' <summary>
        ''' Each property creates a WhereParameter with the column name, a fresh SqlParameter and
        ''' Equal as the starting operand, and adds it to the entity's Query before returning it.
        ''' Reading a property is therefore what adds the condition: reading TearOff.Anulado twice
        ''' leaves two Anulado conditions on the Query.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
	
			Public ReadOnly Property Numero() As WhereParameter
				Get
					' Registration happens inside a getter, so any read, including one made by a
					' debugger watch, adds a condition.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Referencia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Referencia, Parameters.Referencia, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Descripcion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property TRASLADO_PYG() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CodigoConsecutivo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CodigoConsecutivo, Parameters.CodigoConsecutivo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back reference used to reach the outer clause's private _entity, which a nested
			''' class is allowed to read.
			''' </summary>
			Private _clause as WhereClause
        End Class
        #End Region	

		''' <summary>
		''' The first read goes through TearOff and registers one condition. Later reads return the
		''' cached parameter without registering again, until WhereClauseReset empties the cache.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Referencia() As WhereParameter 
			Get
				If _Referencia_W Is Nothing Then
					_Referencia_W = TearOff.Referencia
				End If
				Return _Referencia_W
			End Get
		End Property

		Public ReadOnly Property Anulado() As WhereParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
			End Get
		End Property

		Public ReadOnly Property Descripcion() As WhereParameter 
			Get
				If _Descripcion_W Is Nothing Then
					_Descripcion_W = TearOff.Descripcion
				End If
				Return _Descripcion_W
			End Get
		End Property

		Public ReadOnly Property FECHACREACION() As WhereParameter 
			Get
				If _FECHACREACION_W Is Nothing Then
					_FECHACREACION_W = TearOff.FECHACREACION
				End If
				Return _FECHACREACION_W
			End Get
		End Property

		Public ReadOnly Property TRASLADO_PYG() As WhereParameter 
			Get
				If _TRASLADO_PYG_W Is Nothing Then
					_TRASLADO_PYG_W = TearOff.TRASLADO_PYG
				End If
				Return _TRASLADO_PYG_W
			End Get
		End Property

		Public ReadOnly Property CLAVEUSUARIO() As WhereParameter 
			Get
				If _CLAVEUSUARIO_W Is Nothing Then
					_CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
				End If
				Return _CLAVEUSUARIO_W
			End Get
		End Property

		Public ReadOnly Property Valor() As WhereParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
			End Get
		End Property

		Public ReadOnly Property CodigoConsecutivo() As WhereParameter 
			Get
				If _CodigoConsecutivo_W Is Nothing Then
					_CodigoConsecutivo_W = TearOff.CodigoConsecutivo
				End If
				Return _CodigoConsecutivo_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column. Nothing means no condition has been taken for that column
		''' since the last reset.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _TRASLADO_PYG_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _CodigoConsecutivo_W As WhereParameter = Nothing

		''' <summary>
		''' Clears all nine cache slots and then flushes the Query's where parameters, keeping the
		''' two in step. Clearing only the cache would let the next read add a second condition
		''' beside the old one still held by the Query.
		''' </summary>
		Public Sub WhereClauseReset()

		_Numero_W = Nothing
		_Referencia_W = Nothing
		_Anulado_W = Nothing
		_Descripcion_W = Nothing
		_FECHACREACION_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_Valor_W = Nothing
		_CodigoConsecutivo_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
        Private _entity as BusinessEntity
        Private _tearOff As TearOffWhereParameter
    End Class	
	
    ''' <summary>
    ''' Builds one WhereClause bound to this entity on first read. It lasts until FlushData sets the
    ''' field back to Nothing.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
       
            Return _whereClause
        End Get
    End Property
	
	Private _whereClause As WhereClause = nothing
	
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Follows the same pattern as WhereClause, but for aggregate parameters. A column property
    ''' registers an AggregateParameter on the Query once and caches it, while TearOff registers a
    ''' new one on every read.
    ''' </summary>
    Public class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        #Region "AggregateParameter TearOff's"
        Public class TearOffAggregateParameter
    		Public Sub New(ByVal clause As AggregateClause)
    			Me._clause = clause
    		End Sub
		
			Public ReadOnly Property Numero() As AggregateParameter
				Get
					' Unlike the where parameter, no operand is given; only the column name and a
					' fresh SqlParameter are passed.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Referencia() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Referencia, Parameters.Referencia)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anulado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, Parameters.Anulado)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Descripcion() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Descripcion, Parameters.Descripcion)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHACREACION() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property TRASLADO_PYG() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Valor() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CodigoConsecutivo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CodigoConsecutivo, Parameters.CodigoConsecutivo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			Private _clause as AggregateClause
        End Class
        #End Region	

		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Referencia() As AggregateParameter 
			Get
				If _Referencia_W Is Nothing Then
					_Referencia_W = TearOff.Referencia
				End If
				Return _Referencia_W
			End Get
		End Property

		Public ReadOnly Property Anulado() As AggregateParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
			End Get
		End Property

		Public ReadOnly Property Descripcion() As AggregateParameter 
			Get
				If _Descripcion_W Is Nothing Then
					_Descripcion_W = TearOff.Descripcion
				End If
				Return _Descripcion_W
			End Get
		End Property

		Public ReadOnly Property FECHACREACION() As AggregateParameter 
			Get
				If _FECHACREACION_W Is Nothing Then
					_FECHACREACION_W = TearOff.FECHACREACION
				End If
				Return _FECHACREACION_W
			End Get
		End Property

		Public ReadOnly Property TRASLADO_PYG() As AggregateParameter 
			Get
				If _TRASLADO_PYG_W Is Nothing Then
					_TRASLADO_PYG_W = TearOff.TRASLADO_PYG
				End If
				Return _TRASLADO_PYG_W
			End Get
		End Property

		Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter 
			Get
				If _CLAVEUSUARIO_W Is Nothing Then
					_CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
				End If
				Return _CLAVEUSUARIO_W
			End Get
		End Property

		Public ReadOnly Property Valor() As AggregateParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
			End Get
		End Property

		Public ReadOnly Property CodigoConsecutivo() As AggregateParameter 
			Get
				If _CodigoConsecutivo_W Is Nothing Then
					_CodigoConsecutivo_W = TearOff.CodigoConsecutivo
				End If
				Return _CodigoConsecutivo_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column, so repeated reads of a column property add its aggregate only
		''' once.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _TRASLADO_PYG_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _CodigoConsecutivo_W As AggregateParameter = Nothing

		''' <summary>
		''' Like WhereClauseReset, this clears the cache and the Query's aggregate parameters
		''' together, so neither one keeps entries the other has dropped.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Referencia_W = Nothing
		_Anulado_W = Nothing
		_Descripcion_W = Nothing
		_FECHACREACION_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_Valor_W = Nothing
		_CodigoConsecutivo_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
        Private _entity as BusinessEntity
        Private _tearOff As TearOffAggregateParameter
    End Class	
	
    ''' <summary>
    ''' Built on first read and discarded by FlushData, just like Where.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
       
            Return _aggregateClause
        End Get
    End Property
	
	Private _aggregateClause As AggregateClause = nothing
	
#End Region	

	''' <summary>
	''' Insert and update both call CreateParameters, so both procedures get the same nine
	''' parameters, and each procedure must accept all of them.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ensamble1Insert]" 
		
		Me.CreateParameters(cmd)
	
	    Return cmd
	  
	End Function	
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ensamble1Update]" 
		
		Me.CreateParameters(cmd)
	
	    Return cmd
	  
	End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ensamble1Delete]" 

		Dim p As SqlParameter
		' Parameters.Add returns the parameter it added, so p is the fresh factory object and its
		' SourceColumn and SourceVersion can be set directly.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

	
	    Return cmd
	  
	End Function	
	
	''' <summary>
	''' For each column, adds a new parameter and sets SourceColumn, so the value comes from the
	''' matching DataTable column, reading the Current row version. SqlClient passes stored
	''' procedure parameters by name, so each @ name here must match a parameter of the insert and
	''' update procedures.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Referencia)
		p.SourceColumn = ColumnNames.Referencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descripcion)
		p.SourceColumn = ColumnNames.Descripcion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TRASLADO_PYG)
		p.SourceColumn = ColumnNames.TRASLADO_PYG
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CLAVEUSUARIO)
		p.SourceColumn = ColumnNames.CLAVEUSUARIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		' CodigoConsecutivo is bound like the other eight, so a column added to the table needs a
		' matching block here, in Parameters and in ColumnNames.
		p = cmd.Parameters.Add(Parameters.CodigoConsecutivo)
		p.SourceColumn = ColumnNames.CodigoConsecutivo
		p.SourceVersion = DataRowVersion.Current


		
	End Sub

End Class
