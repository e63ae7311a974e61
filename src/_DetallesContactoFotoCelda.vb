' Maps the DetallesContactoFotoCelda table onto a dOOdads SqlClientEntity, with typed and
' string-valued accessors over the entity's current row, stored-procedure commands for loading and
' saving, and builders for dynamic where and aggregate conditions. Reads go through LoadAll or
' LoadByPrimaryKey, which hand a parameter dictionary to LoadFromSql. Writes go through the base
' class, which asks for the insert, update and delete commands; each SqlParameter in those
' commands is tied to a row column through SourceColumn. ColumnNames, PropertyNames and Parameters
' use the same column name for each field, and that shared name links the pieces. The where and
' aggregate clause objects are created on first use and cached on the entity until FlushData
' clears them, and every condition they hand out is registered on the entity's Query as soon as it
' is created.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
''' <summary>
''' MustInherit, so callers work with a subclass; the subclass can override the Overridable loaders
''' and properties to add behaviour without touching the data plumbing here.
''' </summary>
Public MustInherit Class _DetallesContactoFotoCelda
    Inherits SqlClientEntity

        Public Sub New() 
            ' QuerySource and MappingName are set to the same table name, so dynamic queries and
            ' the loaded data refer to one object; changing only one would split them.
            Me.QuerySource = "DetallesContactoFotoCelda"
            Me.MappingName = "DetallesContactoFotoCelda"
        End Sub

    ''' <summary>
    ''' Only delegates to the base; it stays here so a subclass can override AddNew, for example to
    ''' fill defaults after the new row exists.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub
		
	Public Overrides Sub FlushData()
		' The cached clause objects hold WhereParameter and AggregateParameter references that
		' belong to the old query; clearing them makes the next Where or Aggregate access build
		' fresh objects instead of handing back conditions the flushed query no longer contains.
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
    ''' <summary>
    ''' Passes no parameters, so the procedure gets no arguments. The procedure name is the
    ''' SchemaStoredProcedure prefix plus a fixed name, wrapped in square brackets, and the Boolean
    ''' comes straight from LoadFromSql.
    ''' </summary>
    Public Function LoadAll() As Boolean
        Dim parametros As ListDictionary = Nothing
    	    	    
        Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_DetallesContactoFotoCeldaLoadAll]", parametros, CommandType.StoredProcedure)
        
    End Function


	
	Public Overridable Function LoadByPrimaryKey(ByVal Id As Int32) As Boolean
	
        Dim parametros As ListDictionary = New ListDictionary()
        ' Parameters.Id returns a new SqlParameter on every access, so the dictionary key is a
        ' fresh object that no command owns yet.
        parametros.Add(_DetallesContactoFotoCelda.Parameters.Id, Id)

        
        Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_DetallesContactoFotoCeldaLoadByPrimaryKey]", parametros, CommandType.StoredProcedure)

    End Function

	#Region "Parameters"
	''' <summary>
	''' Each property builds a new SqlParameter on every read instead of returning a shared
	''' instance. ADO.NET lets a SqlParameter belong to only one parameter collection at a time, so
	''' sharing one object between commands would fail when a second command tried to add it. Names
	''' carry the @ prefix the stored procedures expect.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Consecutivo As SqlParameter
			Get
				Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumeroLote As SqlParameter
			Get
				' The declared size of 20 applies to both VarChar parameters and should match the
				' column width used by the procedures.
				Return New SqlParameter("@NumeroLote", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nombre As SqlParameter
			Get
				Return New SqlParameter("@Nombre", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Hora As SqlParameter
			Get
				Return New SqlParameter("@Hora", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property A As SqlParameter
			Get
				' Precision and scale are not set here for the three Decimal parameters, so they
				' keep the SqlParameter defaults.
				Return New SqlParameter("@A", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property B As SqlParameter
			Get
				Return New SqlParameter("@B", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property C As SqlParameter
			Get
				Return New SqlParameter("@C", SqlDbType.Decimal, 0)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Holds the database column names. These strings are the keys used to read and write the row
	''' and the SourceColumn of every command parameter.
	''' </summary>
	Public class ColumnNames
	
		Public Const Id As String = "Id"
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const NumeroLote As String = "NumeroLote"
		Public Const Nombre As String = "Nombre"
		Public Const Hora As String = "Hora"
		Public Const A As String = "A"
		Public Const B As String = "B"
		Public Const C As String = "C"

	
		''' <summary>
		''' Translates a column name into a property name through a shared Hashtable filled on first
		''' call. Hashtable keys are case-sensitive, so ToPropertyName("Fecha") returns "Fecha" but
		''' ToPropertyName("fecha") returns Nothing; an unknown name also yields Nothing rather than
		''' an error.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled once and then shared by every caller in the process.
			If ht Is Nothing Then
							ht = new Hashtable
				
				ht(Id) = _DetallesContactoFotoCelda.PropertyNames.Id
				ht(Consecutivo) = _DetallesContactoFotoCelda.PropertyNames.Consecutivo
				ht(Fecha) = _DetallesContactoFotoCelda.PropertyNames.Fecha
				ht(NumeroLote) = _DetallesContactoFotoCelda.PropertyNames.NumeroLote
				ht(Nombre) = _DetallesContactoFotoCelda.PropertyNames.Nombre
				ht(Hora) = _DetallesContactoFotoCelda.PropertyNames.Hora
				ht(A) = _DetallesContactoFotoCelda.PropertyNames.A
				ht(B) = _DetallesContactoFotoCelda.PropertyNames.B
				ht(C) = _DetallesContactoFotoCelda.PropertyNames.C

			End If
			Return CType(ht(columnName), String)

		End Function
		
		''' <summary>
		''' Cache for ToPropertyName only; PropertyNames keeps its own separate table for the
		''' reverse direction.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
		 
	End Class

	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Holds the .NET property names. They currently equal the column names, so both maps return
	''' their input for known names. Lookups still go through the tables so that a property and its
	''' column can be renamed independently by editing only the constants.
	''' </summary>
	Public class PropertyNames
	
		Public Const Id As String = "Id"
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const NumeroLote As String = "NumeroLote"
		Public Const Nombre As String = "Nombre"
		Public Const Hora As String = "Hora"
		Public Const A As String = "A"
		Public Const B As String = "B"
		Public Const C As String = "C"

	
		''' <summary>
		''' Reverse of ColumnNames.ToPropertyName with the same rules: filled lazily once,
		''' case-sensitive keys, Nothing for an unknown name.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String
		
			If ht Is Nothing Then
				ht = new Hashtable
				
				ht(Id) = _DetallesContactoFotoCelda.ColumnNames.Id
				ht(Consecutivo) = _DetallesContactoFotoCelda.ColumnNames.Consecutivo
				ht(Fecha) = _DetallesContactoFotoCelda.ColumnNames.Fecha
				ht(NumeroLote) = _DetallesContactoFotoCelda.ColumnNames.NumeroLote
				ht(Nombre) = _DetallesContactoFotoCelda.ColumnNames.Nombre
				ht(Hora) = _DetallesContactoFotoCelda.ColumnNames.Hora
				ht(A) = _DetallesContactoFotoCelda.ColumnNames.A
				ht(B) = _DetallesContactoFotoCelda.ColumnNames.B
				ht(C) = _DetallesContactoFotoCelda.ColumnNames.C

			End If
			Return CType(ht(propertyName), String)
			
		End Function

		Shared Private ht As Hashtable = Nothing

	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string-valued properties, for example "s_Fecha" for the string view of
	''' Fecha. They are useful where a caller binds to properties by name.
	''' </summary>
	Public class StringPropertyNames
	
		Public Const Id As String = "s_Id"
		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const Fecha As String = "s_Fecha"
		Public Const NumeroLote As String = "s_NumeroLote"
		Public Const Nombre As String = "s_Nombre"
		Public Const Hora As String = "s_Hora"
		Public Const A As String = "s_A"
		Public Const B As String = "s_B"
		Public Const C As String = "s_C"

	End Class
	#End Region		
		
	#Region "Properties" 
		''' <summary>
		''' The typed properties read and write the current row through base helpers keyed by column
		''' name. When a column may be null, callers should check IsColumnNull or use the s_ form,
		''' because the s_ getters test for null before calling these typed getters.
		''' </summary>
		Public Overridable Property Id As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Int32)			    
				MyBase.SetInteger(ColumnNames.Id, Value)				
			End Set
		End Property

		Public Overridable Property Consecutivo As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.Consecutivo)
			End Get
			Set(ByVal Value As Int32)			    
				MyBase.SetInteger(ColumnNames.Consecutivo, Value)				
			End Set
		End Property

		Public Overridable Property Fecha As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set(ByVal Value As DateTime)			    
				MyBase.SetDateTime(ColumnNames.Fecha, Value)				
			End Set
		End Property

		Public Overridable Property NumeroLote As String
			Get
				Return MyBase.GetString(ColumnNames.NumeroLote)
			End Get
			Set(ByVal Value As String)			    
				MyBase.SetString(ColumnNames.NumeroLote, Value)				
			End Set
		End Property

		Public Overridable Property Nombre As String
			Get
				Return MyBase.GetString(ColumnNames.Nombre)
			End Get
			Set(ByVal Value As String)			    
				MyBase.SetString(ColumnNames.Nombre, Value)				
			End Set
		End Property

		Public Overridable Property Hora As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Hora)
			End Get
			Set(ByVal Value As DateTime)			    
				MyBase.SetDateTime(ColumnNames.Hora, Value)				
			End Set
		End Property

		Public Overridable Property A As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.A)
			End Get
			Set(ByVal Value As Decimal)			    
				MyBase.SetDecimal(ColumnNames.A, Value)				
			End Set
		End Property

		Public Overridable Property B As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.B)
			End Get
			Set(ByVal Value As Decimal)			    
				MyBase.SetDecimal(ColumnNames.B, Value)				
			End Set
		End Property

		Public Overridable Property C As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.C)
			End Get
			Set(ByVal Value As Decimal)			    
				MyBase.SetDecimal(ColumnNames.C, Value)				
			End Set
		End Property


	#End Region  

	#Region "String Properties" 

		''' <summary>
		''' Same pattern in every s_ property. The getter returns String.Empty for a null column and
		''' otherwise returns the base helper's text. The setter turns an empty string into a
		''' database null and passes any other text through the base conversion helper. The
		''' converted value is then assigned through the typed property, which is Overridable, so a
		''' subclass override of Id also sees writes made through s_Id.
		''' </summary>
		Public Overridable Property s_Id As String
			Get
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value As String)
				' VB string equality treats Nothing as equal to String.Empty, so assigning either
				' one stores a null instead of calling the conversion helper.
				If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Id)
                Else
                    ' Whatever SetIntegerAsString returns is stored through Me.Id, so text the
                    ' helper cannot convert never reaches the column through this path.
                    Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
                End If
			End Set
		End Property

		Public Overridable Property s_Consecutivo As String
			Get
				If Me.IsColumnNull(ColumnNames.Consecutivo) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Consecutivo)
                Else
                    Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
                End If
			End Set
		End Property

		Public Overridable Property s_Fecha As String
			Get
				If Me.IsColumnNull(ColumnNames.Fecha) Then
					Return String.Empty
				Else
					' The string form of the date comes from the base helper, so its format is
					' whatever that helper produces, not something chosen here.
					Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Fecha)
                Else
                    Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
                End If
			End Set
		End Property

		Public Overridable Property s_NumeroLote As String
			Get
				If Me.IsColumnNull(ColumnNames.NumeroLote) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NumeroLote)
				End If
			End Get
			Set(ByVal Value As String)
				' Because empty text means null here, an empty string cannot be stored in
				' NumeroLote through s_NumeroLote; assign it through the typed NumeroLote property
				' instead.
				If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.NumeroLote)
                Else
                    Me.NumeroLote = MyBase.SetStringAsString(ColumnNames.NumeroLote, Value)
                End If
			End Set
		End Property

		Public Overridable Property s_Nombre As String
			Get
				If Me.IsColumnNull(ColumnNames.Nombre) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Nombre)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Nombre)
                Else
                    ' Same rule as s_NumeroLote: an empty name becomes a null column, and any
                    ' other text goes through SetStringAsString before reaching the typed setter.
                    Me.Nombre = MyBase.SetStringAsString(ColumnNames.Nombre, Value)
                End If
			End Set
		End Property

		Public Overridable Property s_Hora As String
			Get
				If Me.IsColumnNull(ColumnNames.Hora) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.Hora)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Hora)
                Else
                    Me.Hora = MyBase.SetDateTimeAsString(ColumnNames.Hora, Value)
                End If
			End Set
		End Property

		Public Overridable Property s_A As String
			Get
				If Me.IsColumnNull(ColumnNames.A) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.A)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.A)
                Else
                    ' The decimal text is converted by the base helper; this setter does not parse
                    ' it itself, so parsing rules and failures come from SetDecimalAsString.
                    Me.A = MyBase.SetDecimalAsString(ColumnNames.A, Value)
                End If
			End Set
		End Property

		Public Overridable Property s_B As String
			Get
				If Me.IsColumnNull(ColumnNames.B) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.B)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.B)
                Else
                    Me.B = MyBase.SetDecimalAsString(ColumnNames.B, Value)
                End If
			End Set
		End Property

		Public Overridable Property s_C As String
			Get
				If Me.IsColumnNull(ColumnNames.C) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.C)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.C)
                Else
                    Me.C = MyBase.SetDecimalAsString(ColumnNames.C, Value)
                End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
	''' <summary>
	''' Created on first access and then reused, so every caller on this entity shares one
	''' WhereClause and its cached conditions until FlushData sets the field back to Nothing.
	''' </summary>
	Public ReadOnly Property Where() As WhereClause
		Get		
			If _whereClause Is Nothing Then
				_whereClause = New WhereClause(Me)	
			End If
			Return _whereClause
		End Get
	End Property
	
	
	''' <summary>
	''' Offers two ways to add conditions. The plain properties return one cached WhereParameter per
	''' column. TearOff creates a new one on every access, which allows several conditions on one
	''' column, such as two TearOff.Fecha conditions for a lower and an upper bound.
	''' </summary>
	Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

		''' <summary>
		''' The tear-off helper is stateless apart from its back reference to this clause, so one
		''' cached instance is enough.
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
		''' Reads the entity's Query through the clause's private _entity field, which it can reach
		''' because it is nested inside WhereClause.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Id() As WhereParameter
				Get
					' Each read builds a condition with the Equal operand and adds it to the
					' entity's Query at once. Merely reading the property therefore adds a
					' condition, even if the caller discards the result; change the Operator on
					' the returned object to get other comparisons.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consecutivo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NumeroLote() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NumeroLote, Parameters.NumeroLote, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Nombre() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nombre, Parameters.Nombre, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Hora() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Hora, Parameters.Hora, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property A() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.A, Parameters.A, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property B() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.B, Parameters.B, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property C() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.C, Parameters.C, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' The first read registers a condition through TearOff.Id; later reads return that same
		''' object. Setting Value twice therefore changes one condition instead of adding a second
		''' one.
		''' </summary>
		Public ReadOnly Property Id() As WhereParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Consecutivo() As WhereParameter 
			Get
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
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

		Public ReadOnly Property NumeroLote() As WhereParameter 
			Get
				If _NumeroLote_W Is Nothing Then
					_NumeroLote_W = TearOff.NumeroLote
				End If
				Return _NumeroLote_W
			End Get
		End Property

		Public ReadOnly Property Nombre() As WhereParameter 
			Get
				If _Nombre_W Is Nothing Then
					_Nombre_W = TearOff.Nombre
				End If
				Return _Nombre_W
			End Get
		End Property

		Public ReadOnly Property Hora() As WhereParameter 
			Get
				If _Hora_W Is Nothing Then
					_Hora_W = TearOff.Hora
				End If
				Return _Hora_W
			End Get
		End Property

		Public ReadOnly Property A() As WhereParameter 
			Get
				If _A_W Is Nothing Then
					_A_W = TearOff.A
				End If
				Return _A_W
			End Get
		End Property

		Public ReadOnly Property B() As WhereParameter 
			Get
				If _B_W Is Nothing Then
					_B_W = TearOff.B
				End If
				Return _B_W
			End Get
		End Property

		Public ReadOnly Property C() As WhereParameter 
			Get
				If _C_W Is Nothing Then
					_C_W = TearOff.C
				End If
				Return _C_W
			End Get
		End Property

		''' <summary>
		''' One cache per column, filled lazily by the properties above and cleared only by
		''' WhereClauseReset or by dropping the whole clause.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Consecutivo_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _NumeroLote_W As WhereParameter = Nothing
		Private _Nombre_W As WhereParameter = Nothing
		Private _Hora_W As WhereParameter = Nothing
		Private _A_W As WhereParameter = Nothing
		Private _B_W As WhereParameter = Nothing
		Private _C_W As WhereParameter = Nothing

			''' <summary>
			''' Clears the caches and the query's where parameters together. Clearing only the
			''' caches would leave old conditions active but unreachable. Clearing only the query
			''' would leave cached parameters whose values no longer reach any query.
			''' </summary>
			Public Sub WhereClauseReset()

			_Id_W = Nothing
			_Consecutivo_W = Nothing
			_Fecha_W = Nothing
			_NumeroLote_W = Nothing
			_Nombre_W = Nothing
			_Hora_W = Nothing
			_A_W = Nothing
			_B_W = Nothing
			_C_W = Nothing
				Me._entity.Query.FlushWhereParameters()

			End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
	End Class	

	Private _whereClause As WhereClause = Nothing		
	#End Region	

	#Region "Aggregate Clause"
	''' <summary>
	''' Built lazily and cached like Where, and also discarded by FlushData.
	''' </summary>
	Public ReadOnly Property Aggregate() As AggregateClause
		Get		
			If _aggregateClause Is Nothing Then
				_aggregateClause = New AggregateClause(Me)	
			End If
			Return _aggregateClause
		End Get
	End Property
	
	''' <summary>
	''' Mirrors WhereClause for aggregates: the cached properties register one AggregateParameter
	''' per column, and TearOff registers a new one on every read. Entries go to the Query through
	''' AddAggregateParameter and carry no comparison operand.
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

		#Region "AggregateParameter TearOff's"
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
		
			''' <summary>
			''' Reading this adds an aggregate on the column to the Query at once, so each read of a
			''' TearOff property adds another entry.
			''' </summary>
			Public ReadOnly Property Id() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consecutivo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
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

			Public ReadOnly Property NumeroLote() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NumeroLote, Parameters.NumeroLote)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Nombre() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nombre, Parameters.Nombre)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Hora() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Hora, Parameters.Hora)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property A() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.A, Parameters.A)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property B() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.B, Parameters.B)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property C() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.C, Parameters.C)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' Cached, so repeated reads refer to the single aggregate entry created on the first read.
		''' </summary>
		Public ReadOnly Property Id() As AggregateParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Consecutivo() As AggregateParameter 
			Get
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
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

		Public ReadOnly Property NumeroLote() As AggregateParameter 
			Get
				If _NumeroLote_W Is Nothing Then
					_NumeroLote_W = TearOff.NumeroLote
				End If
				Return _NumeroLote_W
			End Get
		End Property

		Public ReadOnly Property Nombre() As AggregateParameter 
			Get
				If _Nombre_W Is Nothing Then
					_Nombre_W = TearOff.Nombre
				End If
				Return _Nombre_W
			End Get
		End Property

		Public ReadOnly Property Hora() As AggregateParameter 
			Get
				If _Hora_W Is Nothing Then
					_Hora_W = TearOff.Hora
				End If
				Return _Hora_W
			End Get
		End Property

		Public ReadOnly Property A() As AggregateParameter 
			Get
				If _A_W Is Nothing Then
					_A_W = TearOff.A
				End If
				Return _A_W
			End Get
		End Property

		Public ReadOnly Property B() As AggregateParameter 
			Get
				If _B_W Is Nothing Then
					_B_W = TearOff.B
				End If
				Return _B_W
			End Get
		End Property

		Public ReadOnly Property C() As AggregateParameter 
			Get
				If _C_W Is Nothing Then
					_C_W = TearOff.C
				End If
				Return _C_W
			End Get
		End Property

		Private _Id_W As AggregateParameter = Nothing
		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _NumeroLote_W As AggregateParameter = Nothing
		Private _Nombre_W As AggregateParameter = Nothing
		Private _Hora_W As AggregateParameter = Nothing
		Private _A_W As AggregateParameter = Nothing
		Private _B_W As AggregateParameter = Nothing
		Private _C_W As AggregateParameter = Nothing

		''' <summary>
		''' Drops the cached aggregate parameters and flushes them from the Query, keeping the two
		''' in step just as WhereClauseReset does for conditions.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_NumeroLote_W = Nothing
		_Nombre_W = Nothing
		_Hora_W = Nothing
		_A_W = Nothing
		_B_W = Nothing
		_C_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
	End Class

	Private _aggregateClause As AggregateClause = Nothing	
	#End Region	

	Protected Overrides Function GetInsertCommand() As IDbCommand
        
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_DetallesContactoFotoCeldaInsert]"
        
        CreateParameters(cmd)
        
        Dim p As SqlParameter
        ' The fresh Parameters.Id instance is used only for its ParameterName, "@Id", to find the
        ' parameter that CreateParameters already added to this command.
        p = cmd.Parameters(Parameters.Id.ParameterName)
        p.Direction = ParameterDirection.Output


        Return cmd   
   
	End Function
	
	''' <summary>
	''' Same parameters as insert, but every one stays an input parameter, so the current Id value
	''' is sent to the update procedure along with the other columns.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
        
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_DetallesContactoFotoCeldaUpdate]"
        
        CreateParameters(cmd)
        
        Return cmd
   
	End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
   
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_DetallesContactoFotoCeldaDelete]"

        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.Id)
        p.SourceColumn = ColumnNames.Id
        p.SourceVersion = DataRowVersion.Current


        Return cmd
   
	End Function	
	
	''' <summary>
	''' Adds one parameter per column, each bound to its same-named column and to the Current row
	''' version, so an adapter fills them from each row it saves. Stored procedures match SqlClient
	''' parameters by name, not position. A new column needs a Parameters property, a ColumnNames
	''' constant, a line here, and a matching parameter in the insert and update procedures.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.Id)
        p.SourceColumn = ColumnNames.Id
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Consecutivo)
        p.SourceColumn = ColumnNames.Consecutivo
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Fecha)
        p.SourceColumn = ColumnNames.Fecha
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NumeroLote)
        p.SourceColumn = ColumnNames.NumeroLote
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Nombre)
        p.SourceColumn = ColumnNames.Nombre
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Hora)
        p.SourceColumn = ColumnNames.Hora
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.A)
        p.SourceColumn = ColumnNames.A
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.B)
        p.SourceColumn = ColumnNames.B
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.C)
        p.SourceColumn = ColumnNames.C
        p.SourceVersion = DataRowVersion.Current


	End Sub
End Class
