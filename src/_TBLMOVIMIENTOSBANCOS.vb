' Maps the TBLMOVIMIENTOSBANCOS table onto a dOOdads SqlClientEntity: typed properties and their
' string twins read and write the current row by column name, loads run stored procedures, and
' insert, update and delete commands are built here for the base class to execute. Filters and
' aggregates are composed through Where and Aggregate, whose nested clause objects create
' WhereParameter or AggregateParameter objects and register them on the entity's Query as they are
' read. The nested ColumnNames, PropertyNames and Parameters classes are the single source of
' column keys and SqlParameter shapes that every other member looks up. FlushData drops both
' clause objects so their cached parameters do not outlive the data they were built against.
#Region "Namespaces"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

#End Region

''' <summary>
''' Abstract entity for the table; a subclass must be created to use it, and the constructor below
''' points both the query source and the mapping at the same table name.
''' </summary>
Public MustInherit Class _TBLMOVIMIENTOSBANCOS
    Inherits SqlClientEntity

#Region "Where Clause"
    ''' <summary>
    ''' Keeps at most one WhereParameter per column: the first read of a column property creates it
    ''' through TearOff, which also adds it to the entity's Query, and later reads return that same
    ''' object, so setting a value on Where.Banco twice changes one condition instead of adding a
    ''' second.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created once per clause and reused; it holds only a back reference, and all the per-read
        ''' work happens in its properties.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        Public ReadOnly Property Id() As WhereParameter
            Get
                ' Cache miss: reading TearOff.Id both builds the parameter and registers it with
                ' the query, so this branch runs the registration exactly once until
                ' WhereClauseReset clears the field.
                If _Id_W Is Nothing Then
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property
    
        Public ReadOnly Property Fecha() As WhereParameter
            Get
                If _Fecha_W Is Nothing Then
                    _Fecha_W = TearOff.Fecha
                End If
                Return _Fecha_W
            End Get
        End Property
    
        Public ReadOnly Property Mes() As WhereParameter
            Get
                If _Mes_W Is Nothing Then
                    _Mes_W = TearOff.Mes
                End If
                Return _Mes_W
            End Get
        End Property
    
        Public ReadOnly Property Banco() As WhereParameter
            Get
                If _Banco_W Is Nothing Then
                    _Banco_W = TearOff.Banco
                End If
                Return _Banco_W
            End Get
        End Property
    
        Public ReadOnly Property Entrada() As WhereParameter
            Get
                If _Entrada_W Is Nothing Then
                    _Entrada_W = TearOff.Entrada
                End If
                Return _Entrada_W
            End Get
        End Property
    
        Public ReadOnly Property Salida() As WhereParameter
            Get
                If _Salida_W Is Nothing Then
                    _Salida_W = TearOff.Salida
                End If
                Return _Salida_W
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
    
        Public ReadOnly Property Documento() As WhereParameter
            Get
                If _Documento_W Is Nothing Then
                    _Documento_W = TearOff.Documento
                End If
                Return _Documento_W
            End Get
        End Property
    
        ''' <summary>
        ''' Per-column cache filled on first access; Nothing means the column has no condition
        ''' registered through this clause yet.
        ''' </summary>
        Private _Id_W As WhereParameter = Nothing
        Private _Fecha_W As WhereParameter = Nothing
        Private _Mes_W As WhereParameter = Nothing
        Private _Banco_W As WhereParameter = Nothing
        Private _Entrada_W As WhereParameter = Nothing
        Private _Salida_W As WhereParameter = Nothing
        Private _Descripcion_W As WhereParameter = Nothing
        Private _Documento_W As WhereParameter = Nothing

        ''' <summary>
        ''' Both halves are needed: clearing only the fields would leave the old conditions in the
        ''' Query, and flushing only the Query would let the cached properties hand back parameters
        ''' the Query no longer holds.
        ''' </summary>
        Public Sub WhereClauseReset()

            _Id_W = Nothing
            _Fecha_W = Nothing
            _Mes_W = Nothing
            _Banco_W = Nothing
            _Entrada_W = Nothing
            _Salida_W = Nothing
            _Descripcion_W = Nothing
            _Documento_W = Nothing
                Me._entity.Query.FlushWhereParameters()

        End Sub
    
        ''' <summary>
        ''' The entity whose Query receives every parameter; set once in the constructor and never
        ''' replaced.
        ''' </summary>
        Private _entity As BusinessEntity

        Private _tearOff As TearOffWhereParameter

        ''' <summary>
        ''' Unlike the cached properties above, each read here builds a new parameter and adds it,
        ''' so reading TearOff.Fecha twice registers two separate conditions on fecha, which is how
        ''' one column can carry both a lower and an upper date bound.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal _clause as WhereClause)
                Me._clause = _clause
            End Sub
        
    
            Public ReadOnly Property Id() As WhereParameter
                Get
                    ' Pairs the database column name with a fresh SqlParameter that carries the
                    ' type and size, then registers the pair before returning it so the caller can
                    ' set its value and operator.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

    
            Public ReadOnly Property Fecha() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

    
            Public ReadOnly Property Mes() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Mes, Parameters.Mes)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

    
            Public ReadOnly Property Banco() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Banco, Parameters.Banco)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

    
            Public ReadOnly Property Entrada() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Entrada, Parameters.Entrada)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

    
            Public ReadOnly Property Salida() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Salida, Parameters.Salida)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

    
            Public ReadOnly Property Descripcion() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

    
            Public ReadOnly Property Documento() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Documento, Parameters.Documento)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

    
            ''' <summary>
            ''' Back reference used to reach the outer clause's private _entity, which a nested
            ''' class may read.
            ''' </summary>
            Private _clause as WhereClause
        End Class
    End Class
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Same caching scheme as WhereClause, but builds AggregateParameter objects and registers them
    ''' through AddAggregateParameter, so each column gets one cached aggregate until
    ''' AggregateClauseReset runs.
    ''' </summary>
    Public Class AggregateClause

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

        Public ReadOnly Property Id() As AggregateParameter
            Get
                If _Id_W Is Nothing Then
                    ' First read builds and registers the aggregate through the tear-off; later
                    ' reads return the stored object without touching the query again.
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

        Public ReadOnly Property Fecha() As AggregateParameter
            Get
                If _Fecha_W Is Nothing Then
                    _Fecha_W = TearOff.Fecha
                End If
                Return _Fecha_W
            End Get
        End Property

        Public ReadOnly Property Mes() As AggregateParameter
            Get
                If _Mes_W Is Nothing Then
                    _Mes_W = TearOff.Mes
                End If
                Return _Mes_W
            End Get
        End Property

        Public ReadOnly Property Banco() As AggregateParameter
            Get
                If _Banco_W Is Nothing Then
                    _Banco_W = TearOff.Banco
                End If
                Return _Banco_W
            End Get
        End Property

        Public ReadOnly Property Entrada() As AggregateParameter
            Get
                If _Entrada_W Is Nothing Then
                    _Entrada_W = TearOff.Entrada
                End If
                Return _Entrada_W
            End Get
        End Property

        Public ReadOnly Property Salida() As AggregateParameter
            Get
                If _Salida_W Is Nothing Then
                    _Salida_W = TearOff.Salida
                End If
                Return _Salida_W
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

        Public ReadOnly Property Documento() As AggregateParameter
            Get
                If _Documento_W Is Nothing Then
                    _Documento_W = TearOff.Documento
                End If
                Return _Documento_W
            End Get
        End Property

        Private _Id_W As AggregateParameter = Nothing
        Private _Fecha_W As AggregateParameter = Nothing
        Private _Mes_W As AggregateParameter = Nothing
        Private _Banco_W As AggregateParameter = Nothing
        Private _Entrada_W As AggregateParameter = Nothing
        Private _Salida_W As AggregateParameter = Nothing
        Private _Descripcion_W As AggregateParameter = Nothing
        Private _Documento_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Clears the cached aggregates and empties the Query's aggregate list together, so neither
        ''' side keeps parameters the other has dropped.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _Id_W = Nothing
        _Fecha_W = Nothing
        _Mes_W = Nothing
        _Banco_W = Nothing
        _Entrada_W = Nothing
        _Salida_W = Nothing
        _Descripcion_W = Nothing
        _Documento_W = Nothing
            Me._entity.Query.FlushAggregateParameters()

        End Sub

        Private _entity As BusinessEntity

        Private _tearOff As TearOffAggregateParameter

        ''' <summary>
        ''' Each property read creates and registers a new AggregateParameter, allowing the same
        ''' column to appear in more than one aggregate, for example a sum and a count of entrada.
        ''' </summary>
        Public Class TearOffAggregateParameter

            Public Sub New(ByVal _clause as AggregateClause)
                Me._clause = _clause
            End Sub
        
        Public ReadOnly Property Id() As AggregateParameter
            Get
                ' Built from the same column-name and SqlParameter pair that the where tear-off
                ' uses, so both clause kinds stay in step with ColumnNames and Parameters.
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Fecha() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Mes() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Mes, Parameters.Mes)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Banco() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Banco, Parameters.Banco)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Entrada() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Entrada, Parameters.Entrada)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Salida() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Salida, Parameters.Salida)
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

        Public ReadOnly Property Documento() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Documento, Parameters.Documento)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property


            Private _clause as AggregateClause
        End Class
    End Class
#End Region	

    ''' <summary>
    ''' Both names point at the same table, so reads and the column mapping share one source.
    ''' </summary>
    Public Sub New() 
        Me.QuerySource = "TBLMOVIMIENTOSBANCOS"
        Me.MappingName = "TBLMOVIMIENTOSBANCOS"
    End Sub

	''' <summary>
	''' Only delegates to the base; a subclass that overrides it can set defaults for a new row
	''' after this call.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' Clause objects are dropped before the base flush so that the next read of Where or Aggregate
	''' builds a fresh clause with empty caches instead of returning parameters from the flushed
	''' state.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
	
	
	''' <summary>
	''' Returns whatever the base LoadFromSql reports for the LoadAll procedure; the schema prefix
	''' from SchemaStoredProcedure is placed inside the brackets ahead of the procedure name.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' No parameter list is built, since the LoadAll procedure is called without arguments.
		Dim parameters As ListDictionary = Nothing
		
    
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLMOVIMIENTOSBANCOSLoadAll]", parameters)
		
	End Function

	Public Overridable Function LoadByPrimaryKey(Byval Id As Integer) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		' The dictionary key is a new SqlParameter object from Parameters.Id, which supplies name,
		' type and size, and the value is the integer to bind to it.
		parameters.Add(_TBLMOVIMIENTOSBANCOS.Parameters.Id, Id)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLMOVIMIENTOSBANCOSLoadByPrimaryKey]", parameters)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Every property returns a new SqlParameter on each read; a parameter object belongs to only
	''' one command's collection, so sharing one instance between commands or dictionaries is not
	''' possible.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				' Size 0 is given for fixed-width types such as Int and DateTime, where the size
				' carries no meaning.
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				' The sizes on the VarChar parameters are the maximum lengths sent: 6 for mes, 2
				' for banco, 4000 for descripcion and 12 for documento.
				Return New SqlParameter("@Mes", SqlDbType.VarChar, 6)
			End Get
		End Property
		
		Public Shared ReadOnly Property Banco As SqlParameter
			Get
				Return New SqlParameter("@Banco", SqlDbType.VarChar, 2)
			End Get
		End Property
		
		Public Shared ReadOnly Property Entrada As SqlParameter
			Get
				' Decimal is declared without precision or scale here, so the value is sent as the
				' Decimal the property holds.
				Return New SqlParameter("@Entrada", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Salida As SqlParameter
			Get
				Return New SqlParameter("@Salida", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property Documento As SqlParameter
			Get
				Return New SqlParameter("@Documento", SqlDbType.VarChar, 12)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Lower-case database column names; every Get and Set call, every SourceColumn and every where
	''' or aggregate parameter keys off these constants.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "id"
		Public Const Fecha As String = "fecha"
		Public Const Mes As String = "mes"
		Public Const Banco As String = "banco"
		Public Const Entrada As String = "entrada"
		Public Const Salida As String = "salida"
		Public Const Descripcion As String = "descripcion"
		Public Const Documento As String = "documento"

		''' <summary>
		''' Maps a column name to its property name through a lookup table built on the first call,
		''' for example "banco" yields "Banco"; the lookup is case-sensitive, so "BANCO" finds
		''' nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Id) = _TBLMOVIMIENTOSBANCOS.PropertyNames.Id
				ht(Fecha) = _TBLMOVIMIENTOSBANCOS.PropertyNames.Fecha
				ht(Mes) = _TBLMOVIMIENTOSBANCOS.PropertyNames.Mes
				ht(Banco) = _TBLMOVIMIENTOSBANCOS.PropertyNames.Banco
				ht(Entrada) = _TBLMOVIMIENTOSBANCOS.PropertyNames.Entrada
				ht(Salida) = _TBLMOVIMIENTOSBANCOS.PropertyNames.Salida
				ht(Descripcion) = _TBLMOVIMIENTOSBANCOS.PropertyNames.Descripcion
				ht(Documento) = _TBLMOVIMIENTOSBANCOS.PropertyNames.Documento

			End If
			
			' A name that is not in the table yields Nothing from the Hashtable, and CType passes
			' that through, so callers get Nothing rather than an exception.
			Return CType(ht(columnName), String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	Public class PropertyNames
		
		Public Const Id As String = "Id"
		Public Const Fecha As String = "Fecha"
		Public Const Mes As String = "Mes"
		Public Const Banco As String = "Banco"
		Public Const Entrada As String = "Entrada"
		Public Const Salida As String = "Salida"
		Public Const Descripcion As String = "Descripcion"
		Public Const Documento As String = "Documento"

		''' <summary>
		''' Reverse of ColumnNames.ToPropertyName: "Descripcion" yields "descripcion", the table is
		''' built on the first call, and an unknown or differently cased name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Id) = _TBLMOVIMIENTOSBANCOS.ColumnNames.Id
				ht(Fecha) = _TBLMOVIMIENTOSBANCOS.ColumnNames.Fecha
				ht(Mes) = _TBLMOVIMIENTOSBANCOS.ColumnNames.Mes
				ht(Banco) = _TBLMOVIMIENTOSBANCOS.ColumnNames.Banco
				ht(Entrada) = _TBLMOVIMIENTOSBANCOS.ColumnNames.Entrada
				ht(Salida) = _TBLMOVIMIENTOSBANCOS.ColumnNames.Salida
				ht(Descripcion) = _TBLMOVIMIENTOSBANCOS.ColumnNames.Descripcion
				ht(Documento) = _TBLMOVIMIENTOSBANCOS.ColumnNames.Documento

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"	
	''' <summary>
	''' Names of the s_ string properties below, each being the typed property name with an "s_"
	''' prefix.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Id As String = "s_Id"
		Public Const Fecha As String = "s_Fecha"
		Public Const Mes As String = "s_Mes"
		Public Const Banco As String = "s_Banco"
		Public Const Entrada As String = "s_Entrada"
		Public Const Salida As String = "s_Salida"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const Documento As String = "s_Documento"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' The typed properties read and write the current row through the base class helpers keyed
		''' by the ColumnNames constant, and they are overridable so a subclass can intercept every
		''' write, including those made through the s_ properties.
		''' </summary>
		Public Overridable Property Id As Integer
			Get
				Return Me.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Integer)
				Me.SetInteger(ColumnNames.Id, Value)
			End Set
		End Property

		Public Overridable Property Fecha As DateTime
			Get
				Return Me.GetDateTime(ColumnNames.Fecha)
			End Get
			Set(ByVal Value As DateTime)
				Me.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		Public Overridable Property Mes As String
			Get
				Return Me.GetString(ColumnNames.Mes)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.Mes, Value)
			End Set
		End Property

		Public Overridable Property Banco As String
			Get
				Return Me.GetString(ColumnNames.Banco)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.Banco, Value)
			End Set
		End Property

		Public Overridable Property Entrada As Decimal
			Get
				Return Me.GetDecimal(ColumnNames.Entrada)
			End Get
			Set(ByVal Value As Decimal)
				Me.SetDecimal(ColumnNames.Entrada, Value)
			End Set
		End Property

		Public Overridable Property Salida As Decimal
			Get
				Return Me.GetDecimal(ColumnNames.Salida)
			End Get
			Set(ByVal Value As Decimal)
				Me.SetDecimal(ColumnNames.Salida, Value)
			End Set
		End Property

		Public Overridable Property Descripcion As String
			Get
				Return Me.GetString(ColumnNames.Descripcion)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.Descripcion, Value)
			End Set
		End Property

		Public Overridable Property Documento As String
			Get
				Return Me.GetString(ColumnNames.Documento)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.Documento, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' The s_ properties expose each column as text: a null column reads as String.Empty, and
		''' writing String.Empty sets the column back to null, so text boxes can round-trip nulls.
		''' </summary>
		Public Overridable Property s_Id As String
			Get
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return Me.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value As String)
				' VB's string = treats Nothing as equal to String.Empty, so assigning Nothing here
				' also sets the column to null.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' The converted value is assigned through the typed Id property rather than
					' stored directly, so any override of Id also runs for text input.
					Me.Id = Me.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Fecha As String
			Get
				If Me.IsColumnNull(ColumnNames.Fecha) Then
					Return String.Empty
				Else
					Return Me.GetDateTimeAsString(ColumnNames.Fecha)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else
					' Non-empty text is handed to SetDateTimeAsString for conversion, and the
					' resulting DateTime is written through the Fecha property.
					Me.Fecha = Me.SetDateTimeAsString(ColumnNames.Fecha, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Mes As String
			Get
				If Me.IsColumnNull(ColumnNames.Mes) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.Mes)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Mes)
				Else
					' String columns still go through SetStringAsString and the Mes property, so
					' they follow the same write path as the converted types and an override of
					' Mes sees the value.
					Me.Mes = Me.SetStringAsString(ColumnNames.Mes, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Banco As String
			Get
				If Me.IsColumnNull(ColumnNames.Banco) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.Banco)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Banco)
				Else
					Me.Banco = Me.SetStringAsString(ColumnNames.Banco, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Entrada As String
			Get
				If Me.IsColumnNull(ColumnNames.Entrada) Then
					Return String.Empty
				Else
					Return Me.GetDecimalAsString(ColumnNames.Entrada)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Entrada)
				Else
					' Decimal text goes through SetDecimalAsString and is then written through
					' Entrada; the same pattern applies to salida below.
					Me.Entrada = Me.SetDecimalAsString(ColumnNames.Entrada, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Salida As String
			Get
				If Me.IsColumnNull(ColumnNames.Salida) Then
					Return String.Empty
				Else
					Return Me.GetDecimalAsString(ColumnNames.Salida)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Salida)
				Else
					Me.Salida = Me.SetDecimalAsString(ColumnNames.Salida, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Descripcion As String
			Get
				If Me.IsColumnNull(ColumnNames.Descripcion) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.Descripcion)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Descripcion)
				Else
					Me.Descripcion = Me.SetStringAsString(ColumnNames.Descripcion, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Documento As String
			Get
				If Me.IsColumnNull(ColumnNames.Documento) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.Documento)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Documento)
				Else
					Me.Documento = Me.SetStringAsString(ColumnNames.Documento, Value)
				End If
			End Set
		End Property


	#End Region  	
	
	#Region "Where Clause"
    ''' <summary>
    ''' Created on first use and kept until FlushData clears it, so conditions added through Where
    ''' build up on the same clause across calls.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If Me._whereClause Is Nothing Then
                Me._whereClause = New WhereClause(Me)
            End If

            Return Me._whereClause
        End Get
    End Property

    ''' <summary>
    ''' Lazily created like Where and also cleared by FlushData.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If Me._aggregateClause Is Nothing Then
                Me._aggregateClause = New AggregateClause(Me)
            End If

            Return Me._aggregateClause
        End Get
    End Property
		
	''' <summary>
	''' Nothing until the first read of Where or Aggregate, and reset to Nothing by FlushData.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
	Private _aggregateClause As AggregateClause = Nothing
#End Region	

	Protected Overrides Function GetInsertCommand() As IDbCommand
		Dim cmd As New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLMOVIMIENTOSBANCOSInsert]"
		
		CreateParameters(cmd)
		
		Dim p As SqlParameter
		' The fresh Parameters.Id object serves only to supply the name "@Id" for the lookup; the
		' parameter actually changed is the one CreateParameters added to this command.
		p = cmd.Parameters(Parameters.Id.ParameterName)
		p.Direction = ParameterDirection.Output
  
		
	    Return cmd  
	
	End Function
	
    Protected Overrides Function GetUpdateCommand() As IDbCommand
		Dim cmd As New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText  = "[" + Me.SchemaStoredProcedure + "proc_TBLMOVIMIENTOSBANCOSUpdate]"
		
		CreateParameters(cmd)
				

		Return cmd		
	
    End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
		Dim cmd As New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLMOVIMIENTOSBANCOSDelete]"
		
		Dim p As SqlParameter	
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column in a fixed order, binding each to its column so a data adapter
	''' fills it from the DataRow being saved; insert and update share this list.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		' Current version means the value as edited in the row, not the value originally loaded,
		' is what gets sent.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Banco)
		p.SourceColumn = ColumnNames.Banco
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Entrada)
		p.SourceColumn = ColumnNames.Entrada
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Salida)
		p.SourceColumn = ColumnNames.Salida
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descripcion)
		p.SourceColumn = ColumnNames.Descripcion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Documento)
		p.SourceColumn = ColumnNames.Documento
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
End Class
