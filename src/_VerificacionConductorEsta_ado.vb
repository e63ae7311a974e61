' Maps the VerificacionConductorEstañado table onto a MyGeneration dOOdads SqlClientEntity and
' exposes its five columns as typed properties and string properties over the entity's current
' row. Loading goes through stored procedures named after the table. Inserts, updates and deletes
' are built as stored-procedure commands whose parameters are bound to row columns through
' SourceColumn. Where and Aggregate hand out lazily created clause objects that add WhereParameter
' or AggregateParameter entries to the entity's Query, and the entity keeps those clause objects
' until FlushData drops them. ColumnNames, PropertyNames and StringPropertyNames hold the name
' constants that the rest of the class and its callers key on.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so it is only used through a derived class; the constructor fixes
''' QuerySource and MappingName, so every derived instance reads and writes the same table.
''' </summary>
Public MustInherit Class _VerificacionConductorEstañado
    Inherits SqlClientEntity

#Region "Where Clause"
    ''' <summary>
    ''' Builds filter conditions for the owning entity's Query; each named property returns one
    ''' cached WhereParameter per column, while TearOff creates a fresh one on every access.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created on first use and then reused, so all tear-off parameters of this clause point
        ''' back to the same WhereClause and hence the same entity.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        Private _tearOff As TearOffWhereParameter

        ''' <summary>
        ''' Every read of one of these properties adds a new WhereParameter to the query, so reading
        ''' TearOff.Fecha twice yields two separate conditions on Fecha, for example a lower and an
        ''' upper bound; each gets the column name and a freshly built SqlParameter from Parameters.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
            Public ReadOnly Property Consecutivo() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
                    ' Registering at creation is what puts the condition into the query; the
                    ' caller then only configures the returned object.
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

            Public ReadOnly Property Reviso() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Reviso, Parameters.Reviso)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Aprobo() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Aprobo, Parameters.Aprobo)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property MuestraVerificar() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.MuestraVerificar, Parameters.MuestraVerificar)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            Private _clause as WhereClause
        End Class

        ''' <summary>
        ''' Calls TearOff only the first time, so repeated reads of Where.Consecutivo return and
        ''' configure the same single condition rather than adding more.
        ''' </summary>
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

        Public ReadOnly Property Reviso() As WhereParameter 
            Get
                If _Reviso_W Is Nothing Then
                    _Reviso_W = TearOff.Reviso
                End If
                Return _Reviso_W
            End Get
        End Property

        Public ReadOnly Property Aprobo() As WhereParameter 
            Get
                If _Aprobo_W Is Nothing Then
                    _Aprobo_W = TearOff.Aprobo
                End If
                Return _Aprobo_W
            End Get
        End Property

        Public ReadOnly Property MuestraVerificar() As WhereParameter 
            Get
                If _MuestraVerificar_W Is Nothing Then
                    _MuestraVerificar_W = TearOff.MuestraVerificar
                End If
                Return _MuestraVerificar_W
            End Get
        End Property

        ''' <summary>
        ''' One cached condition per column; Nothing means none has been added through the named
        ''' property since construction or the last reset.
        ''' </summary>
        Private _Consecutivo_W As WhereParameter = Nothing
        Private _Fecha_W As WhereParameter = Nothing
        Private _Reviso_W As WhereParameter = Nothing
        Private _Aprobo_W As WhereParameter = Nothing
        Private _MuestraVerificar_W As WhereParameter = Nothing

        ''' <summary>
        ''' Both halves are needed: clearing only the fields would leave the old conditions in the
        ''' Query, and flushing only the Query would let the named properties keep returning
        ''' parameters that are no longer part of it.
        ''' </summary>
        Public Sub WhereClauseReset()

            _Consecutivo_W = Nothing
            _Fecha_W = Nothing
            _Reviso_W = Nothing
            _Aprobo_W = Nothing
            _MuestraVerificar_W = Nothing
            Me._entity.Query.FlushWhereParameters()

        End Sub
    
        Private _entity as BusinessEntity
    End Class


    ''' <summary>
    ''' Mirrors WhereClause for aggregates: named properties cache one AggregateParameter per
    ''' column, TearOff adds a new one on each read, and all are registered with the entity's Query
    ''' through AddAggregateParameter.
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
        
        Private _tearOff As TearOffAggregateParameter

        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
        
            Public ReadOnly Property Consecutivo() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
                    ' As with where conditions, adding at creation means each tear-off read adds
                    ' another aggregate on the column.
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

            Public ReadOnly Property Reviso() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Reviso, Parameters.Reviso)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Aprobo() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Aprobo, Parameters.Aprobo)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property MuestraVerificar() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.MuestraVerificar, Parameters.MuestraVerificar)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property


            Private _clause as AggregateClause
        End Class

        ''' <summary>
        ''' The first read goes through TearOff and is kept, so later reads of Aggregate.Consecutivo
        ''' do not add duplicates.
        ''' </summary>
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

        Public ReadOnly Property Reviso() As AggregateParameter 
            Get
                If _Reviso_W Is Nothing Then
                    _Reviso_W = TearOff.Reviso
                End If
                Return _Reviso_W
            End Get
        End Property

        Public ReadOnly Property Aprobo() As AggregateParameter 
            Get
                If _Aprobo_W Is Nothing Then
                    _Aprobo_W = TearOff.Aprobo
                End If
                Return _Aprobo_W
            End Get
        End Property

        Public ReadOnly Property MuestraVerificar() As AggregateParameter 
            Get
                If _MuestraVerificar_W Is Nothing Then
                    _MuestraVerificar_W = TearOff.MuestraVerificar
                End If
                Return _MuestraVerificar_W
            End Get
        End Property

        Private _Consecutivo_W As AggregateParameter = Nothing
        Private _Fecha_W As AggregateParameter = Nothing
        Private _Reviso_W As AggregateParameter = Nothing
        Private _Aprobo_W As AggregateParameter = Nothing
        Private _MuestraVerificar_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Drops the cached aggregate parameters and flushes them from the Query together, for the
        ''' same reason as WhereClauseReset.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _Consecutivo_W = Nothing
        _Fecha_W = Nothing
        _Reviso_W = Nothing
        _Aprobo_W = Nothing
        _MuestraVerificar_W = Nothing
        Me._entity.Query.FlushAggregateParameters()

        End Sub
    
        Private _entity as BusinessEntity
    End Class

#End Region	

#Region "Where Clause Implementation"

    ''' <summary>
    ''' Created on demand with this entity as owner and kept until FlushData clears the field.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property

    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property

    Private _whereClause As WhereClause = Nothing
    Private _aggregateClause As AggregateClause = Nothing

#End Region	

#Region "MyGeneration Properties"
	''' <summary>
	''' QuerySource and MappingName are set to the same name, so querying and mapping both target
	''' the one table.
	''' </summary>
	Public Sub New() 
        Me.QuerySource = "VerificacionConductorEstañado"
        Me.MappingName = "VerificacionConductorEstañado"
	End Sub

#End Region	

#Region "Main Body"
	Public Overrides Sub AddNew()
        MyBase.AddNew()
	End Sub

	''' <summary>
	''' Nulls both clause caches before the base flush, so the next Where or Aggregate access builds
	''' new clause objects instead of returning ones that still hold parameters cached before the
	''' flush.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing
		MyBase.FlushData()
	End Sub

	Public Function LoadAll() As Boolean
	
        ' The procedure name is the SchemaStoredProcedure prefix followed by a table-specific
        ' suffix, wrapped together in one pair of square brackets; the Boolean result comes
        ' straight from LoadFromSql.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_VerificacionConductorEstañadoLoadAll]")
	    
	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal Consecutivo As Int32) As Boolean

        ' The key value travels to LoadFromSql in a ListDictionary whose key is a SqlParameter and
        ' whose value is the requested Consecutivo; the key is a new SqlParameter because
        ' Parameters.Consecutivo builds one on each read.
        Dim parameters As ListDictionary = New ListDictionary()
        parameters.Add(_VerificacionConductorEstañado.Parameters.Consecutivo, Consecutivo)

 
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_VerificacionConductorEstañadoLoadByPrimaryKey]", parameters)

	End Function


    #Region "Parameters"
	''' <summary>
	''' Each property returns a new SqlParameter on every read rather than a shared instance;
	''' ADO.NET rejects adding one SqlParameter to a second command's collection, so a shared
	''' instance would fail once both the insert and update commands are built. Size 0 is given for
	''' the fixed-size Int and DateTime types, and 20 for the VarChar columns.
	''' </summary>
	Protected class Parameters 
	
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
	
		Public Shared ReadOnly Property Reviso As SqlParameter
			Get
				Return New SqlParameter("@Reviso", SqlDbType.VarChar, 20)
			End Get
		End Property
	
		Public Shared ReadOnly Property Aprobo As SqlParameter
			Get
				Return New SqlParameter("@Aprobo", SqlDbType.VarChar, 20)
			End Get
		End Property
	
		Public Shared ReadOnly Property MuestraVerificar As SqlParameter
			Get
				Return New SqlParameter("@MuestraVerificar", SqlDbType.VarChar, 20)
			End Get
		End Property
	
	End Class
#End Region	

	''' <summary>
	''' Insert binds all five columns through CreateParameters, then switches the key to an output
	''' parameter so the value the procedure sets can be carried back into the row's Consecutivo
	''' column through its SourceColumn.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_VerificacionConductorEstañadoInsert]" 
   
		CreateParameters(cmd)
	
		Dim p As SqlParameter
		' Looked up by name in the command's own collection, which works only after
		' CreateParameters has added it; the name comes from a fresh Parameters.Consecutivo, here
		' @Consecutivo.
		p = cmd.Parameters(Parameters.Consecutivo.ParameterName)
		p.Direction = ParameterDirection.Output

		Return cmd
	
	End Function
	
	''' <summary>
	''' Update passes all five columns, Consecutivo included, as input values from the current row;
	''' unlike insert, no parameter is an output.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_VerificacionConductorEstañadoUpdate]"
   
		CreateParameters(cmd)
		
		Return cmd 
		
	End Function
	
	''' <summary>
	''' Delete sends only the Consecutivo key, taken from the row's current version.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_VerificacionConductorEstañadoDelete]"
   
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column in a fixed order, each mapped by SourceColumn to its row
	''' column and reading DataRowVersion.Current, so the values sent are the row's edited values.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Reviso)
		p.SourceColumn = ColumnNames.Reviso
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Aprobo)
		p.SourceColumn = ColumnNames.Aprobo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.MuestraVerificar)
		p.SourceColumn = ColumnNames.MuestraVerificar
		p.SourceVersion = DataRowVersion.Current

	End Sub	
#End Region	

#Region "Properties" 
	''' <summary>
	''' Typed accessors read and write the entity's current row through the base class by column
	''' name; the s_ variants below add the null handling.
	''' </summary>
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

	Public Overridable Property Reviso As String
		Get
			Return MyBase.GetString(ColumnNames.Reviso)
		End Get
		Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Reviso, Value)
		End Set
	End Property

	Public Overridable Property Aprobo As String
		Get
			Return MyBase.GetString(ColumnNames.Aprobo)
		End Get
		Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Aprobo, Value)
		End Set
	End Property

	Public Overridable Property MuestraVerificar As String
		Get
			Return MyBase.GetString(ColumnNames.MuestraVerificar)
		End Get
		Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.MuestraVerificar, Value)
		End Set
	End Property


#End Region  

#Region "String Properties" 

    ''' <summary>
    ''' Null and empty map onto each other: a null column reads back as String.Empty, and assigning
    ''' String.Empty sets the column to null instead of converting. Nothing does the same, because
    ''' VB compares Nothing as equal to an empty string.
    ''' </summary>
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
				' Any other text goes through the base class conversion, and the result is
				' assigned through the overridable typed property, so an override of Consecutivo
				' in a derived class also sees the value.
				Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Fecha As String
		Get
            If Me.IsColumnNull(ColumnNames.Fecha) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Fecha)
			Else
				' Same pattern as s_Consecutivo; for example, setting s_Fecha to "" stores a null
				' Fecha, and reading s_Fecha afterwards gives "".
				Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Reviso As String
		Get
            If Me.IsColumnNull(ColumnNames.Reviso) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Reviso)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Reviso)
			Else
				' The VarChar columns also go through the base string conversions and keep the
				' same null-for-empty rule as the numeric and date columns.
				Me.Reviso = MyBase.SetStringAsString(ColumnNames.Reviso, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Aprobo As String
		Get
            If Me.IsColumnNull(ColumnNames.Aprobo) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Aprobo)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Aprobo)
			Else
				Me.Aprobo = MyBase.SetStringAsString(ColumnNames.Aprobo, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_MuestraVerificar As String
		Get
            If Me.IsColumnNull(ColumnNames.MuestraVerificar) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.MuestraVerificar)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.MuestraVerificar)
			Else
				Me.MuestraVerificar = MyBase.SetStringAsString(ColumnNames.MuestraVerificar, Value)
			End If
		End Set
	End Property


#End Region  

#Region "ColumnNames"
    ''' <summary>
    ''' Column names here are spelled the same as the property names, so ToPropertyName maps each of
    ''' the five onto an identical string.
    ''' </summary>
    Public class ColumnNames
        
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Reviso As String = "Reviso"
		Public Const Aprobo As String = "Aprobo"
		Public Const MuestraVerificar As String = "MuestraVerificar"

		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The lookup table is filled on the first call and shared by all later calls; a name
			' not among the five returns Nothing, because the Hashtable indexer yields Nothing for
			' a missing key.
			If ht Is Nothing Then
			
				ht  = new Hashtable
	
		        ht(Consecutivo) = _VerificacionConductorEstañado.PropertyNames.Consecutivo		
		        ht(Fecha) = _VerificacionConductorEstañado.PropertyNames.Fecha		
		        ht(Reviso) = _VerificacionConductorEstañado.PropertyNames.Reviso		
		        ht(Aprobo) = _VerificacionConductorEstañado.PropertyNames.Aprobo		
		        ht(MuestraVerificar) = _VerificacionConductorEstañado.PropertyNames.MuestraVerificar		

            End If
               
            Return CType(ht(columnName), String)
            
		End Function
		
	   Shared ht as Hashtable = Nothing        
	        
    End Class    
    
#End Region	

#Region "PropertyNames"
    ''' <summary>
    ''' Inverse of ColumnNames.ToPropertyName, with its own lazily filled shared table; an unknown
    ''' property name likewise returns Nothing.
    ''' </summary>
    Public Class PropertyNames
        
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Reviso As String = "Reviso"
		Public Const Aprobo As String = "Aprobo"
		Public Const MuestraVerificar As String = "MuestraVerificar"

		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht  = new Hashtable
	
		        ht(Consecutivo) = _VerificacionConductorEstañado.ColumnNames.Consecutivo		
		        ht(Fecha) = _VerificacionConductorEstañado.ColumnNames.Fecha		
		        ht(Reviso) = _VerificacionConductorEstañado.ColumnNames.Reviso		
		        ht(Aprobo) = _VerificacionConductorEstañado.ColumnNames.Aprobo		
		        ht(MuestraVerificar) = _VerificacionConductorEstañado.ColumnNames.MuestraVerificar		

            End If
               
            Return CType(ht(propertyName), String)
            
		End Function
		
	   Shared ht as Hashtable = Nothing        
	        
    End Class    
    
#End Region	

#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the s_ string properties, each being the property name with an s_ prefix; for
    ''' example, Fecha becomes s_Fecha.
    ''' </summary>
    Public Class StringPropertyNames
        
		public Const Consecutivo As String = "s_Consecutivo"
		public Const Fecha As String = "s_Fecha"
		public Const Reviso As String = "s_Reviso"
		public Const Aprobo As String = "s_Aprobo"
		public Const MuestraVerificar As String = "s_MuestraVerificar"
	        
    End Class    
    
#End Region	


End Class
