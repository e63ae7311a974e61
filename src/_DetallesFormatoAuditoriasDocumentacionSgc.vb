' Maps the DetallesFormatoAuditoriasDocumentacionSgc table onto a dOOdads SqlClientEntity, so rows
' can be loaded, edited and saved through stored procedures. Loading goes through LoadAll or
' LoadByPrimaryKey, which hand a procedure name and an optional @Id parameter to LoadFromSql.
' Column values are read and written through typed properties, and string twins of those
' properties turn empty text into database nulls. Saving uses insert, update and delete commands
' whose parameters are bound to row columns by CreateParameters. The Where and Aggregate builders
' add parameters to the entity's Query, and FlushData drops both builders so the next use starts
' from scratch.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' MustInherit, so it is used only through a subclass. The base SqlClientEntity supplies the row
''' storage, the Query object and LoadFromSql that every member here relies on.
''' </summary>
Public MustInherit Class _DetallesFormatoAuditoriasDocumentacionSgc
    Inherits SqlClientEntity

    Public Sub New() 
        ' QuerySource and MappingName are set to the same table name, so ad hoc queries and column
        ' mapping both target this one table.
        Me.QuerySource = "DetallesFormatoAuditoriasDocumentacionSgc"
        Me.MappingName = "DetallesFormatoAuditoriasDocumentacionSgc"
    End Sub

	'=================================================================
	'  Public Overrides Sub AddNew()
	'=================================================================
	Public Overrides Sub AddNew()
		' Passes straight to the base AddNew. It gives subclasses an override point and sets no
		' default column values here.
		MyBase.AddNew()
				
	End Sub	
	
	''' <summary>
	''' Clears the cached Where and Aggregate builders along with the data. A builder built before
	''' the flush therefore is not reused by the next Where or Aggregate access.
	''' </summary>
	Public Overrides Sub FlushData()
		' Only the reference is dropped and WhereClauseReset is not called, so the per-column
		' WhereParameter cache goes away with the old WhereClause object.
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		' The base flush runs after the builder fields are cleared, so the base has the final say
		' on the entity's own state.
		MyBase.FlushData()
	End Sub
		
		
    ''' <summary>
    ''' Loads every row through the LoadAll procedure. The Boolean that LoadFromSql returns is
    ''' passed back unchanged.
    ''' </summary>
    Public Function LoadAll() As Boolean
    
        ' The LoadAll procedure takes no arguments, so a Nothing parameter list is passed in place
        ' of an empty ListDictionary.
        Dim parameters As ListDictionary = Nothing
        
        
    
        ' The procedure name is SchemaStoredProcedure followed by the fixed procedure name, and
        ' the whole text sits inside one pair of square brackets. For example, a prefix "X" gives
        ' "[Xproc_DetallesFormatoAuditoriasDocumentacionSgcLoadAll]". A prefix holding a dot would
        ' still end up inside the same brackets.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesFormatoAuditoriasDocumentacionSgcLoadAll]", parameters, CommandType.StoredProcedure)
        
    End Function

    Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

        Dim parameters As ListDictionary = New ListDictionary()
        ' The ListDictionary key is a fresh SqlParameter from Parameters.Id, which carries the
        ' name "@Id" and type Int. The entry's value is the Id argument.
        parameters.Add(_DetallesFormatoAuditoriasDocumentacionSgc.Parameters.Id, Id)

        
        
        ' Uses the same bracketed-prefix naming as LoadAll, which keeps the entity's stored
        ' procedures under one schema prefix.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesFormatoAuditoriasDocumentacionSgcLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

    End Function

    #Region "Parameters"
    ''' <summary>
    ''' Each property getter here builds a new SqlParameter on every read and does not return a
    ''' shared instance. ADO.NET lets a SqlParameter sit in only one parameter collection at a time,
    ''' so fresh objects let the load, insert, update, delete, Where and Aggregate code each add
    ''' their own copy.
    ''' </summary>
    Protected class Parameters 
        
        Public Shared ReadOnly Property Id As SqlParameter
            Get
                ' For Int the size argument is 0, because the type has a fixed width and needs no
                ' declared length.
                Return New SqlParameter("@Id", SqlDbType.Int, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Consecutivo As SqlParameter
            Get
                ' Same Int shape as @Id; the value comes from the Consecutivo column when the
                ' parameter is bound by CreateParameters.
                Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property CodigoDocumento As SqlParameter
            Get
                ' Every text column here is declared VarChar with size 4000. A longer string sent
                ' through these parameters is limited to that size.
                Return New SqlParameter("@CodigoDocumento", SqlDbType.VarChar, 4000)
            End Get
        End Property
        
        Public Shared ReadOnly Property TipoDocumento As SqlParameter
            Get
                Return New SqlParameter("@TipoDocumento", SqlDbType.VarChar, 4000)
            End Get
        End Property
        
        Public Shared ReadOnly Property CambiosVersionVigenteIdentificados As SqlParameter
            Get
                Return New SqlParameter("@CambiosVersionVigenteIdentificados", SqlDbType.VarChar, 4000)
            End Get
        End Property
        
        Public Shared ReadOnly Property DiligenciaTodosSusCampos As SqlParameter
            Get
                Return New SqlParameter("@DiligenciaTodosSusCampos", SqlDbType.VarChar, 4000)
            End Get
        End Property
        
        Public Shared ReadOnly Property GeneraCantidadRegistrosRequeridos As SqlParameter
            Get
                Return New SqlParameter("@GeneraCantidadRegistrosRequeridos", SqlDbType.VarChar, 4000)
            End Get
        End Property
        
        Public Shared ReadOnly Property AlmacenaManeraAdecuada As SqlParameter
            Get
                Return New SqlParameter("@AlmacenaManeraAdecuada", SqlDbType.VarChar, 4000)
            End Get
        End Property
        
        Public Shared ReadOnly Property LegibleFacilIdentificable As SqlParameter
            Get
                Return New SqlParameter("@LegibleFacilIdentificable", SqlDbType.VarChar, 4000)
            End Get
        End Property
        
        Public Shared ReadOnly Property VersionActualLugarUso As SqlParameter
            Get
                Return New SqlParameter("@VersionActualLugarUso", SqlDbType.VarChar, 4000)
            End Get
        End Property
        
        Public Shared ReadOnly Property AprobadoRevisado As SqlParameter
            Get
                Return New SqlParameter("@AprobadoRevisado", SqlDbType.VarChar, 4000)
            End Get
        End Property
        
        Public Shared ReadOnly Property Observaciones As SqlParameter
            Get
                Return New SqlParameter("@Observaciones", SqlDbType.VarChar, 4000)
            End Get
        End Property
        
	End Class		
	#End Region	
	
	#Region "ColumnNames"
	''' <summary>
	''' Holds the database column names. Every mapped property reads and writes its column through
	''' these constants, and the two Hashtables below use them as keys or values.
	''' </summary>
	Public class ColumnNames
		
        ''' <summary>
        ''' Here the column names and the property names are the same text, for example "Id" on both
        ''' sides. The two mapping functions therefore return their input for known names.
        ''' </summary>
        Public Const Id As String = "Id"
        Public Const Consecutivo As String = "Consecutivo"
        Public Const CodigoDocumento As String = "CodigoDocumento"
        Public Const TipoDocumento As String = "TipoDocumento"
        Public Const CambiosVersionVigenteIdentificados As String = "CambiosVersionVigenteIdentificados"
        Public Const DiligenciaTodosSusCampos As String = "DiligenciaTodosSusCampos"
        Public Const GeneraCantidadRegistrosRequeridos As String = "GeneraCantidadRegistrosRequeridos"
        Public Const AlmacenaManeraAdecuada As String = "AlmacenaManeraAdecuada"
        Public Const LegibleFacilIdentificable As String = "LegibleFacilIdentificable"
        Public Const VersionActualLugarUso As String = "VersionActualLugarUso"
        Public Const AprobadoRevisado As String = "AprobadoRevisado"
        Public Const Observaciones As String = "Observaciones"

		''' <summary>
		''' Translates a column name into the matching PropertyNames constant. The lookup table is
		''' built on first call and kept. Hashtable keys compare case-sensitively, so "Consecutivo"
		''' maps to "Consecutivo", while "consecutivo" or an unknown name finds no entry and comes
		''' back as Nothing after CType.
		''' </summary>
		Shared Public Function ToPropertyName(columnName As String) As String

			' Lazy build. If two threads reach this test before the table exists, each builds its
			' own and the last assignment is kept. Both tables hold the same twelve pairs, so
			' callers see the same answers either way.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _DetallesFormatoAuditoriasDocumentacionSgc.PropertyNames.Id
				ht(Consecutivo) = _DetallesFormatoAuditoriasDocumentacionSgc.PropertyNames.Consecutivo
				ht(CodigoDocumento) = _DetallesFormatoAuditoriasDocumentacionSgc.PropertyNames.CodigoDocumento
				ht(TipoDocumento) = _DetallesFormatoAuditoriasDocumentacionSgc.PropertyNames.TipoDocumento
				ht(CambiosVersionVigenteIdentificados) = _DetallesFormatoAuditoriasDocumentacionSgc.PropertyNames.CambiosVersionVigenteIdentificados
				ht(DiligenciaTodosSusCampos) = _DetallesFormatoAuditoriasDocumentacionSgc.PropertyNames.DiligenciaTodosSusCampos
				ht(GeneraCantidadRegistrosRequeridos) = _DetallesFormatoAuditoriasDocumentacionSgc.PropertyNames.GeneraCantidadRegistrosRequeridos
				ht(AlmacenaManeraAdecuada) = _DetallesFormatoAuditoriasDocumentacionSgc.PropertyNames.AlmacenaManeraAdecuada
				ht(LegibleFacilIdentificable) = _DetallesFormatoAuditoriasDocumentacionSgc.PropertyNames.LegibleFacilIdentificable
				ht(VersionActualLugarUso) = _DetallesFormatoAuditoriasDocumentacionSgc.PropertyNames.VersionActualLugarUso
				ht(AprobadoRevisado) = _DetallesFormatoAuditoriasDocumentacionSgc.PropertyNames.AprobadoRevisado
				ht(Observaciones) = _DetallesFormatoAuditoriasDocumentacionSgc.PropertyNames.Observaciones			
			End If
			' A missing key gives Nothing from the Hashtable indexer, and CType turns that into a
			' Nothing String rather than throwing.
			Return CType(ht(columnName), String)
					
		End Function
		
		''' <summary>
		''' Shared, so one table serves all instances of every subclass once it has been built.
		''' </summary>
		Shared Private ht As Hashtable = Nothing			
	End Class
	#End Region	

	#Region "PropertyNames"
	''' <summary>
	''' Property-name constants, used as the keys of the reverse lookup in ToColumnName.
	''' </summary>
	Public class PropertyNames
		
        Public Const Id As String = "Id"
        Public Const Consecutivo As String = "Consecutivo"
        Public Const CodigoDocumento As String = "CodigoDocumento"
        Public Const TipoDocumento As String = "TipoDocumento"
        Public Const CambiosVersionVigenteIdentificados As String = "CambiosVersionVigenteIdentificados"
        Public Const DiligenciaTodosSusCampos As String = "DiligenciaTodosSusCampos"
        Public Const GeneraCantidadRegistrosRequeridos As String = "GeneraCantidadRegistrosRequeridos"
        Public Const AlmacenaManeraAdecuada As String = "AlmacenaManeraAdecuada"
        Public Const LegibleFacilIdentificable As String = "LegibleFacilIdentificable"
        Public Const VersionActualLugarUso As String = "VersionActualLugarUso"
        Public Const AprobadoRevisado As String = "AprobadoRevisado"
        Public Const Observaciones As String = "Observaciones"


		''' <summary>
		''' Reverse of ColumnNames.ToPropertyName, with the same lazy build and the same
		''' case-sensitive behaviour. For example, ToColumnName("Observaciones") returns
		''' "Observaciones", while an unknown name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _DetallesFormatoAuditoriasDocumentacionSgc.ColumnNames.Id
				ht(Consecutivo) = _DetallesFormatoAuditoriasDocumentacionSgc.ColumnNames.Consecutivo
				ht(CodigoDocumento) = _DetallesFormatoAuditoriasDocumentacionSgc.ColumnNames.CodigoDocumento
				ht(TipoDocumento) = _DetallesFormatoAuditoriasDocumentacionSgc.ColumnNames.TipoDocumento
				ht(CambiosVersionVigenteIdentificados) = _DetallesFormatoAuditoriasDocumentacionSgc.ColumnNames.CambiosVersionVigenteIdentificados
				ht(DiligenciaTodosSusCampos) = _DetallesFormatoAuditoriasDocumentacionSgc.ColumnNames.DiligenciaTodosSusCampos
				ht(GeneraCantidadRegistrosRequeridos) = _DetallesFormatoAuditoriasDocumentacionSgc.ColumnNames.GeneraCantidadRegistrosRequeridos
				ht(AlmacenaManeraAdecuada) = _DetallesFormatoAuditoriasDocumentacionSgc.ColumnNames.AlmacenaManeraAdecuada
				ht(LegibleFacilIdentificable) = _DetallesFormatoAuditoriasDocumentacionSgc.ColumnNames.LegibleFacilIdentificable
				ht(VersionActualLugarUso) = _DetallesFormatoAuditoriasDocumentacionSgc.ColumnNames.VersionActualLugarUso
				ht(AprobadoRevisado) = _DetallesFormatoAuditoriasDocumentacionSgc.ColumnNames.AprobadoRevisado
				ht(Observaciones) = _DetallesFormatoAuditoriasDocumentacionSgc.ColumnNames.Observaciones			
			End If
			Return CType(ht(propertyName), String)
					
		End Function
		
		''' <summary>
		''' Separate Shared table from the one in ColumnNames. Each direction is built on its own
		''' first call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing					
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the string properties below. Each one is the typed property name with an "s_"
	''' prefix, for example "s_Consecutivo" for Consecutivo.
	''' </summary>
	Public class StringPropertyNames
		
        Public Const Id As String = "s_Id"
        Public Const Consecutivo As String = "s_Consecutivo"
        Public Const CodigoDocumento As String = "s_CodigoDocumento"
        Public Const TipoDocumento As String = "s_TipoDocumento"
        Public Const CambiosVersionVigenteIdentificados As String = "s_CambiosVersionVigenteIdentificados"
        Public Const DiligenciaTodosSusCampos As String = "s_DiligenciaTodosSusCampos"
        Public Const GeneraCantidadRegistrosRequeridos As String = "s_GeneraCantidadRegistrosRequeridos"
        Public Const AlmacenaManeraAdecuada As String = "s_AlmacenaManeraAdecuada"
        Public Const LegibleFacilIdentificable As String = "s_LegibleFacilIdentificable"
        Public Const VersionActualLugarUso As String = "s_VersionActualLugarUso"
        Public Const AprobadoRevisado As String = "s_AprobadoRevisado"
        Public Const Observaciones As String = "s_Observaciones"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed accessors read and write the current row through the base GetInteger/SetInteger or
		''' GetString/SetString, keyed by the ColumnNames constants. All of them are Overridable,
		''' and the string properties below write through them.
		''' </summary>
		Public Overridable Property Id As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Id, Value)
			End Set
		End Property

		''' <summary>
		''' Same integer access pattern as Id, applied to the Consecutivo column.
		''' </summary>
		Public Overridable Property Consecutivo As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Consecutivo)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Consecutivo, Value)
			End Set
		End Property

		''' <summary>
		''' From here on every column is a string column, handled by GetString and SetString on the
		''' named column.
		''' </summary>
		Public Overridable Property CodigoDocumento As String
			Get
				Return MyBase.GetString(ColumnNames.CodigoDocumento)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CodigoDocumento, Value)
			End Set
		End Property

		Public Overridable Property TipoDocumento As String
			Get
				Return MyBase.GetString(ColumnNames.TipoDocumento)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.TipoDocumento, Value)
			End Set
		End Property

		Public Overridable Property CambiosVersionVigenteIdentificados As String
			Get
				Return MyBase.GetString(ColumnNames.CambiosVersionVigenteIdentificados)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CambiosVersionVigenteIdentificados, Value)
			End Set
		End Property

		Public Overridable Property DiligenciaTodosSusCampos As String
			Get
				Return MyBase.GetString(ColumnNames.DiligenciaTodosSusCampos)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.DiligenciaTodosSusCampos, Value)
			End Set
		End Property

		Public Overridable Property GeneraCantidadRegistrosRequeridos As String
			Get
				Return MyBase.GetString(ColumnNames.GeneraCantidadRegistrosRequeridos)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.GeneraCantidadRegistrosRequeridos, Value)
			End Set
		End Property

		Public Overridable Property AlmacenaManeraAdecuada As String
			Get
				Return MyBase.GetString(ColumnNames.AlmacenaManeraAdecuada)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.AlmacenaManeraAdecuada, Value)
			End Set
		End Property

		Public Overridable Property LegibleFacilIdentificable As String
			Get
				Return MyBase.GetString(ColumnNames.LegibleFacilIdentificable)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.LegibleFacilIdentificable, Value)
			End Set
		End Property

		Public Overridable Property VersionActualLugarUso As String
			Get
				Return MyBase.GetString(ColumnNames.VersionActualLugarUso)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.VersionActualLugarUso, Value)
			End Set
		End Property

		Public Overridable Property AprobadoRevisado As String
			Get
				Return MyBase.GetString(ColumnNames.AprobadoRevisado)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.AprobadoRevisado, Value)
			End Set
		End Property

		''' <summary>
		''' Last typed property. Observaciones has the same VarChar 4000 parameter size as the other
		''' text columns.
		''' </summary>
		Public Overridable Property Observaciones As String
			Get
				Return MyBase.GetString(ColumnNames.Observaciones)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Observaciones, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' String view of Id. A database null reads as String.Empty, and any other value is
		''' formatted by GetIntegerAsString. This lets form fields show a blank for a missing value
		''' without a separate null check.
		''' </summary>
		Public Overridable Property s_Id As String
			Get
				' The null test comes first, so GetIntegerAsString is never called on a null
				' column.
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value As String)
				' Visual Basic's string = treats Nothing as equal to String.Empty. Assigning
				' either "" or Nothing therefore sets the column to null.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' SetIntegerAsString turns the text into an Integer, and the result is
					' assigned through the Overridable Id property instead of being written
					' directly. An override of Id in a subclass therefore also sees writes made
					' through s_Id.
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same pattern for Consecutivo. For example, s_Consecutivo = "" nulls the column, while
		''' s_Consecutivo = "12" is converted by SetIntegerAsString and stored through Consecutivo.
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
					Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' String columns follow the same rules as the integer ones, with GetStringAsString and
		''' SetStringAsString in place of the integer helpers.
		''' </summary>
		Public Overridable Property s_CodigoDocumento As String
			Get
				If Me.IsColumnNull(ColumnNames.CodigoDocumento) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CodigoDocumento)
				End If
			End Get
			Set(ByVal Value As String)
				' An empty string is stored as null and never as an empty VarChar. Reading the
				' property back then returns String.Empty again, so the two cannot be told apart
				' through this property.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CodigoDocumento)
				Else
					' The result of SetStringAsString goes through the Overridable CodigoDocumento
					' setter, in the same way as the integer properties.
					Me.CodigoDocumento = MyBase.SetStringAsString(ColumnNames.CodigoDocumento, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_TipoDocumento As String
			Get
				If Me.IsColumnNull(ColumnNames.TipoDocumento) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.TipoDocumento)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.TipoDocumento)
				Else
					Me.TipoDocumento = MyBase.SetStringAsString(ColumnNames.TipoDocumento, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' From here to the end of the region, each string property repeats the CodigoDocumento
		''' pattern on its own column. The empty-to-null rule applies to every one of them.
		''' </summary>
		Public Overridable Property s_CambiosVersionVigenteIdentificados As String
			Get
				If Me.IsColumnNull(ColumnNames.CambiosVersionVigenteIdentificados) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CambiosVersionVigenteIdentificados)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CambiosVersionVigenteIdentificados)
				Else
					Me.CambiosVersionVigenteIdentificados = MyBase.SetStringAsString(ColumnNames.CambiosVersionVigenteIdentificados, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_DiligenciaTodosSusCampos As String
			Get
				If Me.IsColumnNull(ColumnNames.DiligenciaTodosSusCampos) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.DiligenciaTodosSusCampos)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.DiligenciaTodosSusCampos)
				Else
					Me.DiligenciaTodosSusCampos = MyBase.SetStringAsString(ColumnNames.DiligenciaTodosSusCampos, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_GeneraCantidadRegistrosRequeridos As String
			Get
				If Me.IsColumnNull(ColumnNames.GeneraCantidadRegistrosRequeridos) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.GeneraCantidadRegistrosRequeridos)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.GeneraCantidadRegistrosRequeridos)
				Else
					Me.GeneraCantidadRegistrosRequeridos = MyBase.SetStringAsString(ColumnNames.GeneraCantidadRegistrosRequeridos, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_AlmacenaManeraAdecuada As String
			Get
				If Me.IsColumnNull(ColumnNames.AlmacenaManeraAdecuada) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.AlmacenaManeraAdecuada)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.AlmacenaManeraAdecuada)
				Else
					Me.AlmacenaManeraAdecuada = MyBase.SetStringAsString(ColumnNames.AlmacenaManeraAdecuada, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_LegibleFacilIdentificable As String
			Get
				If Me.IsColumnNull(ColumnNames.LegibleFacilIdentificable) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.LegibleFacilIdentificable)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.LegibleFacilIdentificable)
				Else
					Me.LegibleFacilIdentificable = MyBase.SetStringAsString(ColumnNames.LegibleFacilIdentificable, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_VersionActualLugarUso As String
			Get
				If Me.IsColumnNull(ColumnNames.VersionActualLugarUso) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.VersionActualLugarUso)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.VersionActualLugarUso)
				Else
					Me.VersionActualLugarUso = MyBase.SetStringAsString(ColumnNames.VersionActualLugarUso, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_AprobadoRevisado As String
			Get
				If Me.IsColumnNull(ColumnNames.AprobadoRevisado) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.AprobadoRevisado)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.AprobadoRevisado)
				Else
					Me.AprobadoRevisado = MyBase.SetStringAsString(ColumnNames.AprobadoRevisado, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Last string property. It keeps the same empty-to-null rule, so blank observations are
		''' saved as null.
		''' </summary>
		Public Overridable Property s_Observaciones As String
			Get
				If Me.IsColumnNull(ColumnNames.Observaciones) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Observaciones)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Observaciones)
				Else
					Me.Observaciones = MyBase.SetStringAsString(ColumnNames.Observaciones, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
    ''' <summary>
    ''' Creates one WhereClause per entity on first access and returns the same object afterwards.
    ''' FlushData sets the field back to Nothing, so the next access after a flush builds a new
    ''' builder.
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
	''' Same lazy, per-entity caching as Where. Aggregate parameters are added to the same Query
	''' object that the entity owns.
	''' </summary>
	Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property
	
	Protected Overrides Function GetInsertCommand() As IDbCommand
		Dim cmd as SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		' Uses the same bracketed SchemaStoredProcedure prefix as the load methods.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesFormatoAuditoriasDocumentacionSgcInsert]"
		
		' CreateParameters must run before the lookup below, because @Id only exists in the
		' collection after CreateParameters has added it. Looking up a parameter name that is not
		' in a SqlParameterCollection throws.
		CreateParameters(cmd)
		Dim p as SqlParameter
        ' Parameters.Id builds a throwaway SqlParameter here, used only for its ParameterName
        ' "@Id" to find the one that is already in the collection.
        p = cmd.Parameters(Parameters.Id.ParameterName)
		' Output direction lets the procedure send a value back through @Id. Because its
		' SourceColumn is Id, a data adapter can copy that value into the row's Id column after
		' the insert.
		p.Direction = ParameterDirection.Output
		

		Return cmd
	End Function

	Protected Overrides Function GetUpdateCommand() As IDbCommand
		Dim cmd as SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesFormatoAuditoriasDocumentacionSgcUpdate]"
		
		CreateParameters(cmd)
		
		
		Return cmd
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
        Dim cmd as SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesFormatoAuditoriasDocumentacionSgcDelete]"
		
		Dim p As SqlParameter	
        ' Adds its own fresh @Id instance, because the Parameters getter returns a new object on
        ' each read.
        p = cmd.Parameters.Add(Parameters.Id)
        p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current
	
		Return cmd
	End Function	
	
	''' <summary>
	''' Adds the twelve column parameters in a fixed order, from Id through Observaciones. Each one
	''' gets the matching SourceColumn and the Current row version, so the adapter fills its value
	''' from the row being saved. Insert and update share this method, so a new column added here
	''' reaches both commands.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
        Dim p As SqlParameter
		' Id is added first. The insert command later finds it by name, so its position does not
		' matter, but its presence does.
		p = cmd.Parameters.Add(Parameters.Id)
        p.SourceColumn = ColumnNames.Id
        ' DataRowVersion.Current sends the edited value, not the value originally loaded.
        p.SourceVersion = DataRowVersion.Current
        p = cmd.Parameters.Add(Parameters.Consecutivo)
        p.SourceColumn = ColumnNames.Consecutivo
        p.SourceVersion = DataRowVersion.Current
        p = cmd.Parameters.Add(Parameters.CodigoDocumento)
        p.SourceColumn = ColumnNames.CodigoDocumento
        p.SourceVersion = DataRowVersion.Current
        p = cmd.Parameters.Add(Parameters.TipoDocumento)
        p.SourceColumn = ColumnNames.TipoDocumento
        p.SourceVersion = DataRowVersion.Current
        p = cmd.Parameters.Add(Parameters.CambiosVersionVigenteIdentificados)
        p.SourceColumn = ColumnNames.CambiosVersionVigenteIdentificados
        p.SourceVersion = DataRowVersion.Current
        p = cmd.Parameters.Add(Parameters.DiligenciaTodosSusCampos)
        p.SourceColumn = ColumnNames.DiligenciaTodosSusCampos
        p.SourceVersion = DataRowVersion.Current
        p = cmd.Parameters.Add(Parameters.GeneraCantidadRegistrosRequeridos)
        p.SourceColumn = ColumnNames.GeneraCantidadRegistrosRequeridos
        p.SourceVersion = DataRowVersion.Current
        p = cmd.Parameters.Add(Parameters.AlmacenaManeraAdecuada)
        p.SourceColumn = ColumnNames.AlmacenaManeraAdecuada
        p.SourceVersion = DataRowVersion.Current
        p = cmd.Parameters.Add(Parameters.LegibleFacilIdentificable)
        p.SourceColumn = ColumnNames.LegibleFacilIdentificable
        p.SourceVersion = DataRowVersion.Current
        p = cmd.Parameters.Add(Parameters.VersionActualLugarUso)
        p.SourceColumn = ColumnNames.VersionActualLugarUso
        p.SourceVersion = DataRowVersion.Current
        p = cmd.Parameters.Add(Parameters.AprobadoRevisado)
        p.SourceColumn = ColumnNames.AprobadoRevisado
        p.SourceVersion = DataRowVersion.Current
        ' Observaciones is the last of the twelve. A column added to the table needs a Parameters
        ' property, a ColumnNames constant and an entry here for its value to be saved.
        p = cmd.Parameters.Add(Parameters.Observaciones)
        p.SourceColumn = ColumnNames.Observaciones
        p.SourceVersion = DataRowVersion.Current
		
	End Sub
	
    ''' <summary>
    ''' Backing fields for the Where and Aggregate properties. FlushData resets both to Nothing.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
    Private _aggregateClause As AggregateClause = Nothing	
    ''' <summary>
    ''' Where-condition builder for one entity. Its column properties return a cached WhereParameter
    ''' per column, while TearOff creates an extra one on each read. Both kinds are added to the
    ''' entity's Query.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The entity is typed as BusinessEntity, and everything done with it here goes through its
        ''' Query.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' Lazily creates one TearOffWhereParameter per WhereClause and reuses it.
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
		''' Every property read creates a new WhereParameter with the Equal operand and adds it to
		''' the Query straight away. Reading TearOff.Consecutivo twice therefore adds two separate
		''' Consecutivo conditions, unlike the cached properties of WhereClause.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Id() As WhereParameter
				Get
					' Pairs the column name with a fresh typed SqlParameter from Parameters, so
					' the condition carries the column's SqlDbType and size.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
					' The parameter is added to the Query when it is created, before the caller
					' sets its value. The object that is returned is the same one the Query holds,
					' so later changes to it apply to that query.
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

			Public ReadOnly Property CodigoDocumento() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CodigoDocumento, Parameters.CodigoDocumento, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property TipoDocumento() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TipoDocumento, Parameters.TipoDocumento, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CambiosVersionVigenteIdentificados() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CambiosVersionVigenteIdentificados, Parameters.CambiosVersionVigenteIdentificados, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property DiligenciaTodosSusCampos() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DiligenciaTodosSusCampos, Parameters.DiligenciaTodosSusCampos, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property GeneraCantidadRegistrosRequeridos() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.GeneraCantidadRegistrosRequeridos, Parameters.GeneraCantidadRegistrosRequeridos, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property AlmacenaManeraAdecuada() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.AlmacenaManeraAdecuada, Parameters.AlmacenaManeraAdecuada, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property LegibleFacilIdentificable() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.LegibleFacilIdentificable, Parameters.LegibleFacilIdentificable, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VersionActualLugarUso() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VersionActualLugarUso, Parameters.VersionActualLugarUso, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property AprobadoRevisado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.AprobadoRevisado, Parameters.AprobadoRevisado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Observaciones() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Observaciones, Parameters.Observaciones, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Reaches _entity through the parent WhereClause. That works because a nested class in
			''' Visual Basic can read the private members of its containing class.
			''' </summary>
			Private _clause as WhereClause
		End Class
		
	
        ''' <summary>
        ''' The first read goes through TearOff.Id, which adds the parameter to the Query, and
        ''' stores it. Later reads return the same object, so repeated use of Where.Id adds only one
        ''' Id condition until WhereClauseReset or FlushData.
        ''' </summary>
        Public ReadOnly Property Id() As WhereParameter 
            Get
                If _Id_W Is Nothing Then
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

		''' <summary>
		''' Same cache-on-first-read pattern as Id. Every column property below repeats it with its
		''' own backing field.
		''' </summary>
		Public ReadOnly Property Consecutivo() As WhereParameter 
            Get
                If _Consecutivo_W Is Nothing Then
                    _Consecutivo_W = TearOff.Consecutivo
                End If
                Return _Consecutivo_W
            End Get
        End Property

		Public ReadOnly Property CodigoDocumento() As WhereParameter 
            Get
                If _CodigoDocumento_W Is Nothing Then
                    _CodigoDocumento_W = TearOff.CodigoDocumento
                End If
                Return _CodigoDocumento_W
            End Get
        End Property

		Public ReadOnly Property TipoDocumento() As WhereParameter 
            Get
                If _TipoDocumento_W Is Nothing Then
                    _TipoDocumento_W = TearOff.TipoDocumento
                End If
                Return _TipoDocumento_W
            End Get
        End Property

		Public ReadOnly Property CambiosVersionVigenteIdentificados() As WhereParameter 
            Get
                If _CambiosVersionVigenteIdentificados_W Is Nothing Then
                    _CambiosVersionVigenteIdentificados_W = TearOff.CambiosVersionVigenteIdentificados
                End If
                Return _CambiosVersionVigenteIdentificados_W
            End Get
        End Property

		Public ReadOnly Property DiligenciaTodosSusCampos() As WhereParameter 
            Get
                If _DiligenciaTodosSusCampos_W Is Nothing Then
                    _DiligenciaTodosSusCampos_W = TearOff.DiligenciaTodosSusCampos
                End If
                Return _DiligenciaTodosSusCampos_W
            End Get
        End Property

		Public ReadOnly Property GeneraCantidadRegistrosRequeridos() As WhereParameter 
            Get
                If _GeneraCantidadRegistrosRequeridos_W Is Nothing Then
                    _GeneraCantidadRegistrosRequeridos_W = TearOff.GeneraCantidadRegistrosRequeridos
                End If
                Return _GeneraCantidadRegistrosRequeridos_W
            End Get
        End Property

		Public ReadOnly Property AlmacenaManeraAdecuada() As WhereParameter 
            Get
                If _AlmacenaManeraAdecuada_W Is Nothing Then
                    _AlmacenaManeraAdecuada_W = TearOff.AlmacenaManeraAdecuada
                End If
                Return _AlmacenaManeraAdecuada_W
            End Get
        End Property

		Public ReadOnly Property LegibleFacilIdentificable() As WhereParameter 
            Get
                If _LegibleFacilIdentificable_W Is Nothing Then
                    _LegibleFacilIdentificable_W = TearOff.LegibleFacilIdentificable
                End If
                Return _LegibleFacilIdentificable_W
            End Get
        End Property

		Public ReadOnly Property VersionActualLugarUso() As WhereParameter 
            Get
                If _VersionActualLugarUso_W Is Nothing Then
                    _VersionActualLugarUso_W = TearOff.VersionActualLugarUso
                End If
                Return _VersionActualLugarUso_W
            End Get
        End Property

		Public ReadOnly Property AprobadoRevisado() As WhereParameter 
            Get
                If _AprobadoRevisado_W Is Nothing Then
                    _AprobadoRevisado_W = TearOff.AprobadoRevisado
                End If
                Return _AprobadoRevisado_W
            End Get
        End Property

		''' <summary>
		''' Last cached column condition. Its backing field is cleared by WhereClauseReset like the
		''' others.
		''' </summary>
		Public ReadOnly Property Observaciones() As WhereParameter 
            Get
                If _Observaciones_W Is Nothing Then
                    _Observaciones_W = TearOff.Observaciones
                End If
                Return _Observaciones_W
            End Get
        End Property

	
		''' <summary>
		''' One cache slot for each of the twelve columns. Nothing means no condition for that
		''' column has been added through the cached properties since the last reset.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Consecutivo_W As WhereParameter = Nothing
		Private _CodigoDocumento_W As WhereParameter = Nothing
		Private _TipoDocumento_W As WhereParameter = Nothing
		Private _CambiosVersionVigenteIdentificados_W As WhereParameter = Nothing
		Private _DiligenciaTodosSusCampos_W As WhereParameter = Nothing
		Private _GeneraCantidadRegistrosRequeridos_W As WhereParameter = Nothing
		Private _AlmacenaManeraAdecuada_W As WhereParameter = Nothing
		Private _LegibleFacilIdentificable_W As WhereParameter = Nothing
		Private _VersionActualLugarUso_W As WhereParameter = Nothing
		Private _AprobadoRevisado_W As WhereParameter = Nothing
		Private _Observaciones_W As WhereParameter = Nothing

        ''' <summary>
        ''' Clears every cached condition and then flushes the Query's where parameters. After a
        ''' reset, the next property read creates and adds a new parameter.
        ''' </summary>
        Public Sub WhereClauseReset()

		_Id_W = Nothing
		_Consecutivo_W = Nothing
		_CodigoDocumento_W = Nothing
		_TipoDocumento_W = Nothing
		_CambiosVersionVigenteIdentificados_W = Nothing
		_DiligenciaTodosSusCampos_W = Nothing
		_GeneraCantidadRegistrosRequeridos_W = Nothing
		_AlmacenaManeraAdecuada_W = Nothing
		_LegibleFacilIdentificable_W = Nothing
		_VersionActualLugarUso_W = Nothing
		_AprobadoRevisado_W = Nothing
		_Observaciones_W = Nothing
			' Runs after the cache is cleared. Clearing only the cache would leave the old
			' conditions in the Query, and flushing only the Query would leave cached objects that
			' the Query no longer holds.
			Me._entity.Query.FlushWhereParameters()

        End Sub
	
        ''' <summary>
        ''' Set once in the constructor. The tear-off reads it to reach the shared Query.
        ''' </summary>
        Private _entity As BusinessEntity
    End Class	
	
    ''' <summary>
    ''' Aggregate builder. It mirrors WhereClause but creates AggregateParameter objects, which take
    ''' a column and a typed parameter but no operand, and adds them with AddAggregateParameter.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' One TearOffAggregateParameter per AggregateClause, created lazily on first read.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		Private _tearOff As TearOffAggregateParameter
		''' <summary>
		''' Each property read adds a new AggregateParameter to the Query, so reading one property
		''' twice adds the same column twice.
		''' </summary>
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		Public ReadOnly Property Id() As AggregateParameter
			Get
				' The local is called where, but it holds an AggregateParameter. It goes into the
				' aggregate list of the Query, not the where list.
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
				' Added at creation, like the where tear-off. The returned object is the one the
				' Query holds.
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

		Public ReadOnly Property CodigoDocumento() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CodigoDocumento, Parameters.CodigoDocumento)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property TipoDocumento() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TipoDocumento, Parameters.TipoDocumento)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property CambiosVersionVigenteIdentificados() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CambiosVersionVigenteIdentificados, Parameters.CambiosVersionVigenteIdentificados)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property DiligenciaTodosSusCampos() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DiligenciaTodosSusCampos, Parameters.DiligenciaTodosSusCampos)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property GeneraCantidadRegistrosRequeridos() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.GeneraCantidadRegistrosRequeridos, Parameters.GeneraCantidadRegistrosRequeridos)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property AlmacenaManeraAdecuada() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.AlmacenaManeraAdecuada, Parameters.AlmacenaManeraAdecuada)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property LegibleFacilIdentificable() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.LegibleFacilIdentificable, Parameters.LegibleFacilIdentificable)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property VersionActualLugarUso() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VersionActualLugarUso, Parameters.VersionActualLugarUso)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property AprobadoRevisado() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.AprobadoRevisado, Parameters.AprobadoRevisado)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Observaciones() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Observaciones, Parameters.Observaciones)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


			''' <summary>
			''' Reaches _entity of the parent AggregateClause through private access from the nested
			''' class.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		
	
		''' <summary>
		''' Cached on first read through TearOff.Id. Repeated use adds a single Id aggregate until
		''' AggregateClauseReset or FlushData.
		''' </summary>
		Public ReadOnly Property Id() As AggregateParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		''' <summary>
		''' Same caching as Id. The remaining column properties below follow this pattern with their
		''' own fields.
		''' </summary>
		Public ReadOnly Property Consecutivo() As AggregateParameter 
			Get
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
			End Get
		End Property

		Public ReadOnly Property CodigoDocumento() As AggregateParameter 
			Get
				If _CodigoDocumento_W Is Nothing Then
					_CodigoDocumento_W = TearOff.CodigoDocumento
				End If
				Return _CodigoDocumento_W
			End Get
		End Property

		Public ReadOnly Property TipoDocumento() As AggregateParameter 
			Get
				If _TipoDocumento_W Is Nothing Then
					_TipoDocumento_W = TearOff.TipoDocumento
				End If
				Return _TipoDocumento_W
			End Get
		End Property

		Public ReadOnly Property CambiosVersionVigenteIdentificados() As AggregateParameter 
			Get
				If _CambiosVersionVigenteIdentificados_W Is Nothing Then
					_CambiosVersionVigenteIdentificados_W = TearOff.CambiosVersionVigenteIdentificados
				End If
				Return _CambiosVersionVigenteIdentificados_W
			End Get
		End Property

		Public ReadOnly Property DiligenciaTodosSusCampos() As AggregateParameter 
			Get
				If _DiligenciaTodosSusCampos_W Is Nothing Then
					_DiligenciaTodosSusCampos_W = TearOff.DiligenciaTodosSusCampos
				End If
				Return _DiligenciaTodosSusCampos_W
			End Get
		End Property

		Public ReadOnly Property GeneraCantidadRegistrosRequeridos() As AggregateParameter 
			Get
				If _GeneraCantidadRegistrosRequeridos_W Is Nothing Then
					_GeneraCantidadRegistrosRequeridos_W = TearOff.GeneraCantidadRegistrosRequeridos
				End If
				Return _GeneraCantidadRegistrosRequeridos_W
			End Get
		End Property

		Public ReadOnly Property AlmacenaManeraAdecuada() As AggregateParameter 
			Get
				If _AlmacenaManeraAdecuada_W Is Nothing Then
					_AlmacenaManeraAdecuada_W = TearOff.AlmacenaManeraAdecuada
				End If
				Return _AlmacenaManeraAdecuada_W
			End Get
		End Property

		Public ReadOnly Property LegibleFacilIdentificable() As AggregateParameter 
			Get
				If _LegibleFacilIdentificable_W Is Nothing Then
					_LegibleFacilIdentificable_W = TearOff.LegibleFacilIdentificable
				End If
				Return _LegibleFacilIdentificable_W
			End Get
		End Property

		Public ReadOnly Property VersionActualLugarUso() As AggregateParameter 
			Get
				If _VersionActualLugarUso_W Is Nothing Then
					_VersionActualLugarUso_W = TearOff.VersionActualLugarUso
				End If
				Return _VersionActualLugarUso_W
			End Get
		End Property

		Public ReadOnly Property AprobadoRevisado() As AggregateParameter 
			Get
				If _AprobadoRevisado_W Is Nothing Then
					_AprobadoRevisado_W = TearOff.AprobadoRevisado
				End If
				Return _AprobadoRevisado_W
			End Get
		End Property

		''' <summary>
		''' Last cached aggregate property. It is cleared with the others by AggregateClauseReset.
		''' </summary>
		Public ReadOnly Property Observaciones() As AggregateParameter 
			Get
				If _Observaciones_W Is Nothing Then
					_Observaciones_W = TearOff.Observaciones
				End If
				Return _Observaciones_W
			End Get
		End Property


		''' <summary>
		''' Twelve cache slots, one per column, separate from the WhereClause fields that have the
		''' same names.
		''' </summary>
		Private _Id_W As AggregateParameter = Nothing
		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _CodigoDocumento_W As AggregateParameter = Nothing
		Private _TipoDocumento_W As AggregateParameter = Nothing
		Private _CambiosVersionVigenteIdentificados_W As AggregateParameter = Nothing
		Private _DiligenciaTodosSusCampos_W As AggregateParameter = Nothing
		Private _GeneraCantidadRegistrosRequeridos_W As AggregateParameter = Nothing
		Private _AlmacenaManeraAdecuada_W As AggregateParameter = Nothing
		Private _LegibleFacilIdentificable_W As AggregateParameter = Nothing
		Private _VersionActualLugarUso_W As AggregateParameter = Nothing
		Private _AprobadoRevisado_W As AggregateParameter = Nothing
		Private _Observaciones_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Clears the cached aggregate parameters and then flushes the Query's aggregate list,
        ''' keeping the cache and the Query in step in the same way as WhereClauseReset.
        ''' </summary>
        Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Consecutivo_W = Nothing
		_CodigoDocumento_W = Nothing
		_TipoDocumento_W = Nothing
		_CambiosVersionVigenteIdentificados_W = Nothing
		_DiligenciaTodosSusCampos_W = Nothing
		_GeneraCantidadRegistrosRequeridos_W = Nothing
		_AlmacenaManeraAdecuada_W = Nothing
		_LegibleFacilIdentificable_W = Nothing
		_VersionActualLugarUso_W = Nothing
		_AprobadoRevisado_W = Nothing
		_Observaciones_W = Nothing
			' Done after the fields are cleared, so the next property read adds a new
			' AggregateParameter.
			Me._entity.Query.FlushAggregateParameters()

        End Sub
	
        ''' <summary>
        ''' The entity whose Query receives the aggregate parameters. It is set once in the
        ''' constructor.
        ''' </summary>
        Private _entity As BusinessEntity
    End Class	
	
	
	#End Region	

End Class
