' Defines a data-access entity for the ConfigPlanSepare table, with an integer Id and three
' fixed-length character columns, built on the dOOdads SqlClientEntity base. Rows are loaded
' through stored procedures by LoadAll or LoadByPrimaryKey, read and written through typed or
' string properties keyed by column name, and saved through insert, update and delete commands
' whose parameters bind to row columns. Where and Aggregate return lazily created clause objects
' that add parameters to the entity's Query. FlushData drops both cached clauses, so the next
' Where or Aggregate access starts with fresh, empty parameter caches.
Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so callers work with a derived class; every member here is Overridable or
''' inherited for that reason.
''' </summary>
Public MustInherit Class _ConfigPlanSepare
    Inherits SqlClientEntity

    Public Sub New()
        ' QuerySource and MappingName both name the table, so dynamic queries and column mapping
        ' target the same source.
        Me.QuerySource = "ConfigPlanSepare"
        Me.MappingName = "ConfigPlanSepare"
    End Sub

    Public Overrides Sub AddNew()
        MyBase.AddNew()

    End Sub


Public Overrides Sub FlushData()
' Clearing the cached clauses makes the next Where or Aggregate access build a new clause object,
' so cached parameters from an earlier query are not reused after the data is flushed.
Me._whereClause = nothing
Me._aggregateClause = nothing		
MyBase.FlushData()
End Sub


Public Function LoadAll() As Boolean

' Nothing is passed because the LoadAll procedure takes no arguments.
Dim parameters As ListDictionary = Nothing


		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ConfigPlanSepareLoadAll]", parameters, CommandType.StoredProcedure)

End Function

Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

Dim parameters As ListDictionary = New ListDictionary()
' The key is a freshly built SqlParameter and the value is the Id, so the base load pairs the @Id
' parameter with that value.
parameters.Add(_ConfigPlanSepare.Parameters.Id, Id)

		' The procedure name is the SchemaStoredProcedure prefix concatenated with the fixed name,
		' all inside one pair of brackets.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ConfigPlanSepareLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

End Function

#Region "Parameters"
''' <summary>
''' Each property builds a new SqlParameter on every access rather than sharing one, because ADO.NET
''' lets a SqlParameter belong to only one parameter collection at a time.
''' </summary>
Protected class Parameters 

Public Shared ReadOnly Property Id As SqlParameter
Get
	Return New SqlParameter("@Id", SqlDbType.Int, 0)
End Get
End Property

Public Shared ReadOnly Property CuentaBanco As SqlParameter
Get
	' Char with size 20 matches a fixed-width column; the Vendedor parameter below uses size 4.
	Return New SqlParameter("@CuentaBanco", SqlDbType.Char, 20)
End Get
End Property

Public Shared ReadOnly Property CuentaContable As SqlParameter
Get
	Return New SqlParameter("@CuentaContable", SqlDbType.Char, 20)
End Get
End Property

Public Shared ReadOnly Property Vendedor As SqlParameter
Get
	Return New SqlParameter("@Vendedor", SqlDbType.Char, 4)
End Get
End Property

End Class
#End Region	

#Region "ColumnNames"
Public class ColumnNames

Public Const Id As String = "Id"
Public Const CuentaBanco As String = "CuentaBanco"
Public Const CuentaContable As String = "CuentaContable"
Public Const Vendedor As String = "Vendedor"

Shared Private ht As Hashtable = Nothing	

''' <summary>
''' Builds the column-to-property map on first call and reuses it afterwards. A name with no entry
''' returns Nothing, because the Hashtable indexer gives Nothing for a missing key. Column and
''' property names are identical here, so "CuentaBanco" maps to "CuentaBanco".
''' </summary>
Public Shared Function ToPropertyName(ByVal columnName As String) As String

If ColumnNames.ht Is Nothing Then
	ColumnNames.ht = new Hashtable
	ColumnNames.ht(ColumnNames.Id) = _ConfigPlanSepare.PropertyNames.Id
	ColumnNames.ht(ColumnNames.CuentaBanco) = _ConfigPlanSepare.PropertyNames.CuentaBanco
	ColumnNames.ht(ColumnNames.CuentaContable) = _ConfigPlanSepare.PropertyNames.CuentaContable
	ColumnNames.ht(ColumnNames.Vendedor) = _ConfigPlanSepare.PropertyNames.Vendedor
End If

Return CType(ColumnNames.ht(columnName), String)

End Function

End Class
#End Region	

#Region "PropertyNames"
Public class PropertyNames

Public Const Id As String = "Id"
Public Const CuentaBanco As String = "CuentaBanco"
Public Const CuentaContable As String = "CuentaContable"
Public Const Vendedor As String = "Vendedor"

Shared Private ht As Hashtable = Nothing

''' <summary>
''' Inverse of ColumnNames.ToPropertyName, with the same lazy setup and the same Nothing result for
''' an unknown name.
''' </summary>
Public Shared Function ToColumnName(ByVal propertyName As String) As String

If PropertyNames.ht Is Nothing Then
	PropertyNames.ht = new Hashtable
	PropertyNames.ht(PropertyNames.Id) = _ConfigPlanSepare.ColumnNames.Id
	PropertyNames.ht(PropertyNames.CuentaBanco) = _ConfigPlanSepare.ColumnNames.CuentaBanco
	PropertyNames.ht(PropertyNames.CuentaContable) = _ConfigPlanSepare.ColumnNames.CuentaContable
	PropertyNames.ht(PropertyNames.Vendedor) = _ConfigPlanSepare.ColumnNames.Vendedor
End If

Return CType(PropertyNames.ht(propertyName), String)

End Function

End Class
#End Region	

#Region "StringPropertyNames"
''' <summary>
''' Names of the s_ string properties, which expose each column as text.
''' </summary>
Public class StringPropertyNames

Public Const Id As String = "s_Id"
Public Const CuentaBanco As String = "s_CuentaBanco"
Public Const CuentaContable As String = "s_CuentaContable"
Public Const Vendedor As String = "s_Vendedor"

End Class
#End Region		

#Region "Properties" 
Public Overridable Property Id As Integer
Get 
	' Reads the Id column of the current row through the base accessor, by column name.
	Return MyBase.GetInteger(ColumnNames.Id)
End Get
Set(Value As Integer)
	MyBase.SetInteger(ColumnNames.Id, Value)
End Set
End Property

Public Overridable Property CuentaBanco As String
Get 
	Return MyBase.GetString(ColumnNames.CuentaBanco)
End Get
Set(Value As String)
	MyBase.SetString(ColumnNames.CuentaBanco, Value)
End Set
End Property

Public Overridable Property CuentaContable As String
Get 
	Return MyBase.GetString(ColumnNames.CuentaContable)
End Get
Set(Value As String)
	MyBase.SetString(ColumnNames.CuentaContable, Value)
End Set
End Property

Public Overridable Property Vendedor As String
Get 
	Return MyBase.GetString(ColumnNames.Vendedor)
End Get
Set(Value As String)
	MyBase.SetString(ColumnNames.Vendedor, Value)
End Set
End Property


#End Region  

#Region "String Properties" 

Public Overridable Property s_Id As String
Get						
	' A database null is reported as String.Empty, so callers binding text fields never receive
	' Nothing from here.
	If Me.IsColumnNull(ColumnNames.Id) Then
		Return String.Empty
	Else
		Return MyBase.GetIntegerAsString(ColumnNames.Id)
		End If
End Get
Set(Value As String)
	' In VB, comparing a Nothing string with String.Empty by = is True, so both "" and Nothing set
	' the column to null. Any other text is converted by SetIntegerAsString and the result is
	' stored through Id. For example, "42" stores 42.
	If String.Empty = value Then
		Me.SetColumnNull(ColumnNames.Id)
	Else
		Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
	End If
End Set
End Property			

Public Overridable Property s_CuentaBanco As String
Get						
	' Same null-to-empty rule as s_Id, applied to the CuentaBanco string column.
	If Me.IsColumnNull(ColumnNames.CuentaBanco) Then
		Return String.Empty
	Else
		Return MyBase.GetStringAsString(ColumnNames.CuentaBanco)
		End If
End Get
Set(Value As String)
	' Empty or Nothing nulls the column; other text is passed through SetStringAsString and stored
	' through CuentaBanco.
	If String.Empty = value Then
		Me.SetColumnNull(ColumnNames.CuentaBanco)
	Else
		Me.CuentaBanco = MyBase.SetStringAsString(ColumnNames.CuentaBanco, Value)
	End If
End Set
End Property			

Public Overridable Property s_CuentaContable As String
Get						
	' Same null-to-empty rule as s_Id, applied to the CuentaContable string column.
	If Me.IsColumnNull(ColumnNames.CuentaContable) Then
		Return String.Empty
	Else
		Return MyBase.GetStringAsString(ColumnNames.CuentaContable)
		End If
End Get
Set(Value As String)
	' Empty or Nothing nulls the column; other text goes through SetStringAsString into
	' CuentaContable.
	If String.Empty = value Then
		Me.SetColumnNull(ColumnNames.CuentaContable)
	Else
		Me.CuentaContable = MyBase.SetStringAsString(ColumnNames.CuentaContable, Value)
	End If
End Set
End Property			

Public Overridable Property s_Vendedor As String
Get						
	' Same null-to-empty rule as s_Id, applied to the Vendedor string column.
	If Me.IsColumnNull(ColumnNames.Vendedor) Then
		Return String.Empty
	Else
		Return MyBase.GetStringAsString(ColumnNames.Vendedor)
		End If
End Get
Set(Value As String)
	' Empty or Nothing nulls the column; other text goes through SetStringAsString into Vendedor.
	If String.Empty = value Then
		Me.SetColumnNull(ColumnNames.Vendedor)
	Else
		Me.Vendedor = MyBase.SetStringAsString(ColumnNames.Vendedor, Value)
	End If
End Set
End Property			


#End Region  	

#Region "Where Clause"

Public Class WhereClause

#Region "TearOff's"
''' <summary>
''' Every property read creates a new Equal-operand WhereParameter and registers it on the entity's
''' Query. Reading TearOff.Id twice therefore adds two conditions on Id, for example a lower and an
''' upper bound.
''' </summary>
Public class TearOffWhereParameter


Public Sub New(ByVal clause As WhereClause)
	Me._clause = clause
End Sub


Public ReadOnly Property Id() As WhereParameter
	Get
		Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
		' The nested class reaches the outer clause's private _entity field, which VB allows for a
		' containing type.
		Me._clause._entity.Query.AddWhereParemeter(where)
		Return where
	End Get
End Property

Public ReadOnly Property CuentaBanco() As WhereParameter
	Get
		Dim where As WhereParameter = New WhereParameter(ColumnNames.CuentaBanco, Parameters.CuentaBanco, WhereParameter.Operand.Equal)
		Me._clause._entity.Query.AddWhereParemeter(where)
		Return where
	End Get
End Property

Public ReadOnly Property CuentaContable() As WhereParameter
	Get
		Dim where As WhereParameter = New WhereParameter(ColumnNames.CuentaContable, Parameters.CuentaContable, WhereParameter.Operand.Equal)
		Me._clause._entity.Query.AddWhereParemeter(where)
		Return where
	End Get
End Property

Public ReadOnly Property Vendedor() As WhereParameter
	Get
		Dim where As WhereParameter = New WhereParameter(ColumnNames.Vendedor, Parameters.Vendedor, WhereParameter.Operand.Equal)
		Me._clause._entity.Query.AddWhereParemeter(where)
		Return where
	End Get
End Property


Private _clause as WhereClause
End Class

''' <summary>
''' Created once per WhereClause and then reused; this is harmless because the tear-off holds no
''' state except the clause.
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
#End Region	

#Region "Where Parameter Properties Accessor"

''' <summary>
''' Caches the first tear-off parameter for Id, so repeated reads of Where.Id return the same object
''' and register only one condition. Use TearOff for extra conditions on the same column.
''' </summary>
Public ReadOnly Property Id() As WhereParameter 
Get
	if _Id_W is Nothing then
		_Id_W = TearOff.Id
	End If
	return _Id_W
End Get
End Property

Public ReadOnly Property CuentaBanco() As WhereParameter 
Get
	if _CuentaBanco_W is Nothing then
		_CuentaBanco_W = TearOff.CuentaBanco
	End If
	return _CuentaBanco_W
End Get
End Property

Public ReadOnly Property CuentaContable() As WhereParameter 
Get
	if _CuentaContable_W is Nothing then
		_CuentaContable_W = TearOff.CuentaContable
	End If
	return _CuentaContable_W
End Get
End Property

Public ReadOnly Property Vendedor() As WhereParameter 
Get
	if _Vendedor_W is Nothing then
		_Vendedor_W = TearOff.Vendedor
	End If
	return _Vendedor_W
End Get
End Property

#End Region

Private _Id_W As WhereParameter = Nothing
Private _CuentaBanco_W As WhereParameter = Nothing
Private _CuentaContable_W As WhereParameter = Nothing
Private _Vendedor_W As WhereParameter = Nothing

''' <summary>
''' The cached fields are cleared together with the query's where list, so the next accessor call
''' builds and registers a new parameter instead of returning the old one.
''' </summary>
Public Sub WhereClauseReset()

_Id_W = nothing
_CuentaBanco_W = nothing
_CuentaContable_W = nothing
_Vendedor_W = nothing
Me._entity.Query.FlushWhereParameters()

End Sub

Public Sub New(ByVal entity As BusinessEntity)
Me._entity = entity
End Sub

Private _entity As BusinessEntity
End Class	

''' <summary>
''' Built on first access and bound to this entity. FlushData resets it, so the next access starts
''' with empty caches.
''' </summary>
Public ReadOnly Property [Where]() As WhereClause
  Get
			If _whereClause Is Nothing Then
				_whereClause = New WhereClause(Me)
			End If
		
return _whereClause
End Get
End Property

Private _whereClause As WhereClause = Nothing	
#End Region	

#Region "Aggregate Clause"
Public class AggregateClause

#Region "AggregateParameter TearOff's"
''' <summary>
''' Mirrors TearOffWhereParameter. Each read builds a new AggregateParameter, with no operand, and
''' adds it to the Query's aggregate list.
''' </summary>
Public class TearOffAggregateParameter


Public Sub New(ByVal clause As AggregateClause)
	Me._clause = clause
End Sub


Public ReadOnly Property Id() As AggregateParameter
	Get
		Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
		Me._clause._entity.Query.AddAggregateParameter(where)
		Return where
	End Get
End Property

Public ReadOnly Property CuentaBanco() As AggregateParameter
	Get
		Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CuentaBanco, Parameters.CuentaBanco)
		Me._clause._entity.Query.AddAggregateParameter(where)
		Return where
	End Get
End Property

Public ReadOnly Property CuentaContable() As AggregateParameter
	Get
		Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CuentaContable, Parameters.CuentaContable)
		Me._clause._entity.Query.AddAggregateParameter(where)
		Return where
	End Get
End Property

Public ReadOnly Property Vendedor() As AggregateParameter
	Get
		Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Vendedor, Parameters.Vendedor)
		Me._clause._entity.Query.AddAggregateParameter(where)
		Return where
	End Get
End Property


Private _clause as AggregateClause
End Class

Public ReadOnly Property TearOff As TearOffAggregateParameter
Get
	If _tearOff Is Nothing Then
		_tearOff = new TearOffAggregateParameter(Me)
	End If

	Return _tearOff
End Get
End Property

Private _tearOff As TearOffAggregateParameter
#End Region	

#Region "AggregateParameter Properties Accessor"

''' <summary>
''' Caches the first aggregate parameter per column, so repeated reads add it to the query only
''' once.
''' </summary>
Public ReadOnly Property Id() As AggregateParameter 
Get
	if _Id_W is Nothing then
		_Id_W = TearOff.Id
	End If
	return _Id_W
End Get
End Property

Public ReadOnly Property CuentaBanco() As AggregateParameter 
Get
	if _CuentaBanco_W is Nothing then
		_CuentaBanco_W = TearOff.CuentaBanco
	End If
	return _CuentaBanco_W
End Get
End Property

Public ReadOnly Property CuentaContable() As AggregateParameter 
Get
	if _CuentaContable_W is Nothing then
		_CuentaContable_W = TearOff.CuentaContable
	End If
	return _CuentaContable_W
End Get
End Property

Public ReadOnly Property Vendedor() As AggregateParameter 
Get
	if _Vendedor_W is Nothing then
		_Vendedor_W = TearOff.Vendedor
	End If
	return _Vendedor_W
End Get
End Property

#End Region

Private _Id_W As AggregateParameter = Nothing
Private _CuentaBanco_W As AggregateParameter = Nothing
Private _CuentaContable_W As AggregateParameter = Nothing
Private _Vendedor_W As AggregateParameter = Nothing

''' <summary>
''' Clears the per-column caches and the query's aggregate list together, for the same reason as
''' WhereClauseReset.
''' </summary>
Public Sub AggregateClauseReset()

_Id_W = nothing
_CuentaBanco_W = nothing
_CuentaContable_W = nothing
_Vendedor_W = nothing
Me._entity.Query.FlushAggregateParameters()

End Sub

Public Sub New(ByVal entity As BusinessEntity)
Me._entity = entity
End Sub

Private _entity As BusinessEntity
End Class	

''' <summary>
''' Lazily created like Where, and also discarded by FlushData.
''' </summary>
Public ReadOnly Property Aggregate() As AggregateClause
  Get
			If _aggregateClause Is Nothing Then
				_aggregateClause = New AggregateClause(Me)
			End If
		
return _aggregateClause
End Get
End Property

Private _aggregateClause As AggregateClause = Nothing	
#End Region	

''' <summary>
''' Insert and update share CreateParameters, so both procedures receive all four columns, Id
''' included.
''' </summary>
Protected Overrides Function GetInsertCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ConfigPlanSepareInsert]" 

Call CreateParameters(cmd)

Return cmd

End Function

Protected Overrides Function GetUpdateCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ConfigPlanSepareUpdate]" 

Call CreateParameters(cmd) 
  
  Return cmd

End Function	

Protected Overrides Function GetDeleteCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ConfigPlanSepareDelete]" 

Dim p As SqlParameter
p = cmd.Parameters.Add(Parameters.Id)
p.SourceColumn = ColumnNames.Id
p.SourceVersion = DataRowVersion.Current


  Return cmd

End Function	

''' <summary>
''' Each parameter's SourceColumn names the DataTable column it is filled from, and Current selects
''' the row's present values rather than the originally loaded ones. Parameters are added in the
''' order Id, CuentaBanco, CuentaContable, Vendedor.
''' </summary>
Private Sub CreateParameters(ByVal cmd As SqlCommand)

Dim p As SqlParameter
p = cmd.Parameters.Add(Parameters.Id)
p.SourceColumn = ColumnNames.Id
p.SourceVersion = DataRowVersion.Current

p = cmd.Parameters.Add(Parameters.CuentaBanco)
p.SourceColumn = ColumnNames.CuentaBanco
p.SourceVersion = DataRowVersion.Current

p = cmd.Parameters.Add(Parameters.CuentaContable)
p.SourceColumn = ColumnNames.CuentaContable
p.SourceVersion = DataRowVersion.Current

p = cmd.Parameters.Add(Parameters.Vendedor)
p.SourceColumn = ColumnNames.Vendedor
p.SourceVersion = DataRowVersion.Current


End Sub	

End Class
