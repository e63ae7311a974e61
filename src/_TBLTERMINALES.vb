' Maps the TBLTERMINALES table onto a dOOdads SqlClientEntity, with typed and string column
' accessors, stored-procedure loads, and the insert, update and delete commands the base class
' gets through its overrides. Query filters flow from Where or Aggregate through a lazily built
' clause object into the entity's Query, each cached column property adding its parameter only on
' first read. FlushData drops both clause objects, so the next Where or Aggregate access starts
' from a fresh clause. The nested ColumnNames, PropertyNames and Parameters classes supply the
' names and SqlParameter shapes shared by the query, load and save paths.
Option Strict Off
#Region " Imports "
Imports System
Imports System.Data
Imports System.Collections.Specialized
Imports Microsoft.VisualBasic

Imports MyGeneration.dOOdads
#End Region

Public MustInherit Class _TBLTERMINALES
    Inherits SqlClientEntity

#Region " Class Members "
    ''' <summary>
    ''' Created on first read of Where and set back to Nothing by FlushData; Nothing means no clause
    ''' has been built since the last flush.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
    ''' <summary>
    ''' Same lifecycle as _whereClause, but for the Aggregate property.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing

#End Region

    ''' <summary>
    ''' Sets QuerySource and MappingName, the base-class settings that tie this entity to the
    ''' TBLTERMINALES table.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "TBLTERMINALES"
        Me.MappingName = "TBLTERMINALES"
    End Sub

#Region " Where Clause "
    ''' <summary>
    ''' Shadows the base Where with this table's typed clause, built lazily so every read until
    ''' FlushData returns the same object together with its cached column parameters.
    ''' </summary>
    Public Overloads ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property


    ''' <summary>
    ''' Built lazily the same way as Where; the same instance is returned until FlushData clears it.
    ''' </summary>
    Public Overloads ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property


    ''' <summary>
    ''' Typed filter builder whose column properties each yield an Equal WhereParameter registered
    ''' on the owning entity's Query.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Uncached factory: every property read here creates a new parameter and adds it to the
        ''' query, so reading TearOff.CODIGO twice adds two CODIGO conditions, which lets one column
        ''' be filtered more than once.
        ''' </summary>
        Public Class TearOffWhereParameter


            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub


            Public ReadOnly Property CODIGO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NOMBRE() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NOMBRE, Parameters.NOMBRE, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property LOCALIDADDANE() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.LOCALIDADDANE, Parameters.LOCALIDADDANE, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property BODEGA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CONSECUTIVO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CONSECUTIVO, Parameters.CONSECUTIVO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            Private _clause as WhereClause
        End Class
#End Region

        ''' <summary>
        ''' Cached view over TearOff: the first read adds a CODIGO condition, and later reads return
        ''' that same parameter without adding another, until WhereClauseReset.
        ''' </summary>
        Public ReadOnly Property CODIGO() As WhereParameter 
            Get
                If _CODIGO_W Is Nothing Then
                    _CODIGO_W = TearOff.CODIGO
                End If
                Return _CODIGO_W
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

        Public ReadOnly Property LOCALIDADDANE() As WhereParameter 
            Get
                If _LOCALIDADDANE_W Is Nothing Then
                    _LOCALIDADDANE_W = TearOff.LOCALIDADDANE
                End If
                Return _LOCALIDADDANE_W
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

        Public ReadOnly Property CONSECUTIVO() As WhereParameter 
            Get
                If _CONSECUTIVO_W Is Nothing Then
                    _CONSECUTIVO_W = TearOff.CONSECUTIVO
                End If
                Return _CONSECUTIVO_W
            End Get
        End Property

        ''' <summary>
        ''' One cache slot per column; Nothing means no condition for that column has been added
        ''' through the cached properties since the last reset.
        ''' </summary>
        Private _CODIGO_W As WhereParameter = Nothing
        Private _NOMBRE_W As WhereParameter = Nothing
        Private _LOCALIDADDANE_W As WhereParameter = Nothing
        Private _BODEGA_W As WhereParameter = Nothing
        Private _CONSECUTIVO_W As WhereParameter = Nothing

        ''' <summary>
        ''' Clears the cache slots and the query's where list together; clearing only the slots
        ''' would leave old conditions in the query, and flushing only the query would leave cached
        ''' properties returning parameters the query no longer holds.
        ''' </summary>
        Public Sub WhereClauseReset()

        _CODIGO_W = Nothing
        _NOMBRE_W = Nothing
        _LOCALIDADDANE_W = Nothing
        _BODEGA_W = Nothing
        _CONSECUTIVO_W = Nothing
        Me._entity.Query.FlushWhereParameters()

        End Sub
    
        ''' <summary>
        ''' Entity whose Query receives every parameter; the nested tear-off reaches it through
        ''' _clause._entity.
        ''' </summary>
        Private _entity As BusinessEntity
        Private _tearOff As TearOffWhereParameter

        ''' <summary>
        ''' Created once per clause and reused, since the tear-off keeps no per-column state of its
        ''' own.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        Public Sub New(entity As BusinessEntity)
            Me._entity = entity
        End Sub
        
    End Class

    ''' <summary>
    ''' Mirrors WhereClause for aggregates: column properties add AggregateParameter entries to the
    ''' entity's Query instead of where conditions.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' As with the where tear-off, each read adds a new aggregate parameter, so repeated reads
        ''' add repeated aggregates over the same column.
        ''' </summary>
        Public Class TearOffAggregateParameter


            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub

        
            Public ReadOnly Property CODIGO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGO, Parameters.CODIGO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NOMBRE() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NOMBRE, Parameters.NOMBRE)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property LOCALIDADDANE() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.LOCALIDADDANE, Parameters.LOCALIDADDANE)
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

            Public ReadOnly Property CONSECUTIVO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CONSECUTIVO, Parameters.CONSECUTIVO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property


            Private _clause as AggregateClause
        End Class
#End Region

        ''' <summary>
        ''' First read adds the CODIGO aggregate; later reads return the cached one until
        ''' AggregateClauseReset.
        ''' </summary>
        Public ReadOnly Property CODIGO() As AggregateParameter 
            Get
                If _CODIGO_W Is Nothing Then
                    _CODIGO_W = TearOff.CODIGO
                End If
                Return _CODIGO_W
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

        Public ReadOnly Property LOCALIDADDANE() As AggregateParameter 
            Get
                If _LOCALIDADDANE_W Is Nothing Then
                    _LOCALIDADDANE_W = TearOff.LOCALIDADDANE
                End If
                Return _LOCALIDADDANE_W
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

        Public ReadOnly Property CONSECUTIVO() As AggregateParameter 
            Get
                If _CONSECUTIVO_W Is Nothing Then
                    _CONSECUTIVO_W = TearOff.CONSECUTIVO
                End If
                Return _CONSECUTIVO_W
            End Get
        End Property

        ''' <summary>
        ''' One cache slot per column, Nothing until that column's aggregate is first read or after
        ''' a reset.
        ''' </summary>
        Private _CODIGO_W As AggregateParameter = Nothing
        Private _NOMBRE_W As AggregateParameter = Nothing
        Private _LOCALIDADDANE_W As AggregateParameter = Nothing
        Private _BODEGA_W As AggregateParameter = Nothing
        Private _CONSECUTIVO_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Clears the cache slots and the query's aggregate list in step, for the same reason as
        ''' WhereClauseReset.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _CODIGO_W = Nothing
        _NOMBRE_W = Nothing
        _LOCALIDADDANE_W = Nothing
        _BODEGA_W = Nothing
        _CONSECUTIVO_W = Nothing
        Me._entity.Query.FlushAggregateParameters()

        End Sub
    
        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter

        ''' <summary>
        ''' Created lazily and kept for the clause's lifetime.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
        
    End Class


#End Region	

#Region " Convenience Methods "
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

    ''' <summary>
    ''' Drops both clause objects before the base flush so conditions and cached parameters from
    ''' earlier queries do not carry over; the next Where or Aggregate read builds fresh ones.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData()
    End Sub

    ''' <summary>
    ''' Loads every row through the LoadAll procedure with no parameters and returns LoadFromSql's
    ''' result; SchemaStoredProcedure is joined in front of the procedure name inside a single pair
    ''' of brackets.
    ''' </summary>
    Public Function LoadAll() As Boolean
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLTERMINALESLoadAll]", Nothing, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Loads the row whose CODIGO matches, passing the key as the only stored-procedure parameter
    ''' and returning LoadFromSql's result.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean

        Dim paramList As ListDictionary = New ListDictionary()
        ' The key is added under a fresh @CODIGO parameter object declared VarChar with size 3.
        paramList.Add(_TBLTERMINALES.Parameters.CODIGO, CODIGO)

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLTERMINALESLoadByPrimaryKey]", paramList, CommandType.StoredProcedure)

    End Function



#End Region

#Region " Properties Methods "

    ''' <summary>
    ''' Typed accessors read and write the current row's column by name through the base GetString
    ''' and SetString; the s_ variants below add empty-string handling on top of these.
    ''' </summary>
    Public Overridable Property CODIGO As String 
        Get
            Return MyBase.GetString(ColumnNames.CODIGO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.CODIGO, Value)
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

    Public Overridable Property LOCALIDADDANE As String 
        Get
            Return MyBase.GetString(ColumnNames.LOCALIDADDANE)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.LOCALIDADDANE, Value)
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

    Public Overridable Property CONSECUTIVO As String 
        Get
            Return MyBase.GetString(ColumnNames.CONSECUTIVO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.CONSECUTIVO, Value)
        End Set
    End Property


#Region "String Properties"

    ''' <summary>
    ''' String form of CODIGO: a null column reads as an empty string and assigning an empty string
    ''' stores null, so setting s_CODIGO to "" and reading it back returns "" while the column holds
    ''' a null.
    ''' </summary>
    Public Overridable Property s_CODIGO As String 
        Get
            If Me.IsColumnNull(ColumnNames.CODIGO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.CODIGO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.CODIGO)
            Else
                ' Non-empty values go through SetStringAsString and are then stored via the
                ' Overridable CODIGO property, so a subclass override of CODIGO also runs on this
                ' path.
                Me.CODIGO = MyBase.SetStringAsString(ColumnNames.CODIGO, Value)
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
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.NOMBRE)
            Else
                ' Same null and empty-string mapping as s_CODIGO, storing through the overridable
                ' NOMBRE property.
                Me.NOMBRE = MyBase.SetStringAsString(ColumnNames.NOMBRE, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_LOCALIDADDANE As String 
        Get
            If Me.IsColumnNull(ColumnNames.LOCALIDADDANE) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.LOCALIDADDANE)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.LOCALIDADDANE)
            Else
                Me.LOCALIDADDANE = MyBase.SetStringAsString(ColumnNames.LOCALIDADDANE, Value)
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
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.BODEGA)
            Else
                Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_CONSECUTIVO As String 
        Get
            If Me.IsColumnNull(ColumnNames.CONSECUTIVO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.CONSECUTIVO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.CONSECUTIVO)
            Else
                Me.CONSECUTIVO = MyBase.SetStringAsString(ColumnNames.CONSECUTIVO, Value)
            End If
        End Set
    End Property


#End Region  

#End Region

#Region " String Property Names "
    ''' <summary>
    ''' Constants naming the s_ string properties, each the column name with an s_ prefix.
    ''' </summary>
    Public Class StringPropertyNames

        Public Const CODIGO As String = "s_CODIGO"
        Public Const NOMBRE As String = "s_NOMBRE"
        Public Const LOCALIDADDANE As String = "s_LOCALIDADDANE"
        Public Const BODEGA As String = "s_BODEGA"
        Public Const CONSECUTIVO As String = "s_CONSECUTIVO"

    End Class
#End Region		

	''' <summary>
	''' Insert and Update both call CreateParameters, so each procedure receives all five columns
	''' from the row being saved.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand()
		cmd.CommandType = System.Data.CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLTERMINALESInsert]"
    
	    CreateParameters(cmd)
	    
	    Return (cmd)
	
	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLTERMINALESUpdate]"
	
		CreateParameters(cmd)
	
		Return (cmd)
	
	End Function
	
	''' <summary>
	''' Delete binds only CODIGO, taken from the row's Current version, so the delete procedure
	''' identifies the row by that key alone.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLTERMINALESDelete]"
	
		Dim p As SqlClient.SqlParameter
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current

		Return (cmd)
	
	End Function
	
	''' <summary>
	''' SourceColumn ties each parameter to a DataTable column so its value is filled from the row
	''' being saved; DataRowVersion.Current sends edited values rather than the originally loaded
	''' ones.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlClient.SqlCommand)
	
		Dim p As SqlClient.SqlParameter
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NOMBRE)
		p.SourceColumn = ColumnNames.NOMBRE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.LOCALIDADDANE)
		p.SourceColumn = ColumnNames.LOCALIDADDANE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CONSECUTIVO)
		p.SourceColumn = ColumnNames.CONSECUTIVO
		p.SourceVersion = DataRowVersion.Current

	End Sub
	
#Region " Parameters "
	''' <summary>
	''' Each property returns a new SqlParameter, which matters because ADO.NET lets a parameter
	''' belong to only one parameter collection at a time.
	''' </summary>
	Protected class Parameters 

		''' <summary>
		''' CODIGO, BODEGA and CONSECUTIVO are VarChar(3), LOCALIDADDANE is VarChar(5) and NOMBRE is
		''' VarChar(4000).
		''' </summary>
		Public Shared ReadOnly Property CODIGO() As SqlClient.SqlParameter
			Get
				Return New SqlClient.SqlParameter("@CODIGO", SqlDbType.VarChar, 3)
			End Get
		End Property

		Public Shared ReadOnly Property NOMBRE() As SqlClient.SqlParameter
			Get
				Return New SqlClient.SqlParameter("@NOMBRE", SqlDbType.VarChar, 4000)
			End Get
		End Property

		Public Shared ReadOnly Property LOCALIDADDANE() As SqlClient.SqlParameter
			Get
				Return New SqlClient.SqlParameter("@LOCALIDADDANE", SqlDbType.VarChar, 5)
			End Get
		End Property

		Public Shared ReadOnly Property BODEGA() As SqlClient.SqlParameter
			Get
				Return New SqlClient.SqlParameter("@BODEGA", SqlDbType.VarChar, 3)
			End Get
		End Property

		Public Shared ReadOnly Property CONSECUTIVO() As SqlClient.SqlParameter
			Get
				Return New SqlClient.SqlParameter("@CONSECUTIVO", SqlDbType.VarChar, 3)
			End Get
		End Property

	End Class
#End Region	

#Region "ColumnNames"
	''' <summary>
	''' Database column names; each equals its property name here, so both lookups below return
	''' their input for every known name.
	''' </summary>
	Public class ColumnNames
		
        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"
        Public Const LOCALIDADDANE As String = "LOCALIDADDANE"
        Public Const BODEGA As String = "BODEGA"
        Public Const CONSECUTIVO As String = "CONSECUTIVO"

		''' <summary>
		''' Builds the lookup table on the first call and reuses it afterwards; a column name not in
		''' the table finds no entry and returns Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then			
				ht = new Hashtable
				
				ht(CODIGO) = _TBLTERMINALES.PropertyNames.CODIGO
				ht(NOMBRE) = _TBLTERMINALES.PropertyNames.NOMBRE
				ht(LOCALIDADDANE) = _TBLTERMINALES.PropertyNames.LOCALIDADDANE
				ht(BODEGA) = _TBLTERMINALES.PropertyNames.BODEGA
				ht(CONSECUTIVO) = _TBLTERMINALES.PropertyNames.CONSECUTIVO

			End If
			
			Return CStr(ht(columnName))
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		
	End Class
#End Region	
	
#Region "PropertyNames"
	Public class PropertyNames
		
        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"
        Public Const LOCALIDADDANE As String = "LOCALIDADDANE"
        Public Const BODEGA As String = "BODEGA"
        Public Const CONSECUTIVO As String = "CONSECUTIVO"

		''' <summary>
		''' Same lazy table as ToPropertyName, in reverse; for example ToColumnName("BODEGA")
		''' returns "BODEGA", while a name not in the table returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then			
				ht = new Hashtable
				
				ht(CODIGO) = _TBLTERMINALES.ColumnNames.CODIGO
				ht(NOMBRE) = _TBLTERMINALES.ColumnNames.NOMBRE
				ht(LOCALIDADDANE) = _TBLTERMINALES.ColumnNames.LOCALIDADDANE
				ht(BODEGA) = _TBLTERMINALES.ColumnNames.BODEGA
				ht(CONSECUTIVO) = _TBLTERMINALES.ColumnNames.CONSECUTIVO

			End If
			
			Return CStr(ht(propertyName))
			
		End Function
		
		Shared Private ht As Hashtable = Nothing	
	End Class
#End Region	

End Class
