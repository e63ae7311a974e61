' Replaces the dOOdads library that the entity classes of CapaDatos import (namespace
' MyGeneration.dOOdads). Written from those classes and their comments: only the members they
' call and those that loading and saving through them need.

Imports System.Collections.Specialized
Imports System.Globalization

Namespace MyGeneration.dOOdads

    ''' <summary>
    ''' Base of every entity. Holds the loaded rows in a DataTable and a current row that the typed
    ''' properties of the generated classes read and write by column name. Loading and saving are
    ''' done by the provider class (SqlClientEntity).
    ''' </summary>
    Public MustInherit Class BusinessEntity

        Private _querySource As String = ""
        Private _mappingName As String = ""
        Private _schemaStoredProcedure As String = ""
        Private _table As DataTable
        Private _current As DataRow
        Private _query As DynamicQuery

        ''' <summary>The table (or view) that dynamic queries read.</summary>
        Public Property QuerySource() As String
            Get
                Return _querySource
            End Get
            Set(ByVal value As String)
                _querySource = value
            End Set
        End Property

        ''' <summary>The name given to the DataTable that holds the loaded rows.</summary>
        Public Property MappingName() As String
            Get
                Return _mappingName
            End Get
            Set(ByVal value As String)
                _mappingName = value
            End Set
        End Property

        ''' <summary>Prefix put in front of every stored procedure name; "" by default.</summary>
        Public Property SchemaStoredProcedure() As String
            Get
                Return _schemaStoredProcedure
            End Get
            Set(ByVal value As String)
                _schemaStoredProcedure = value
            End Set
        End Property

        ''' <summary>The dynamic query of this entity, built by the Where and Aggregate clauses.</summary>
        Public ReadOnly Property Query() As DynamicQuery
            Get
                If _query Is Nothing Then
                    _query = New DynamicQuery(Me)
                End If
                Return _query
            End Get
        End Property

        ''' <summary>Number of rows held, 0 when nothing is loaded.</summary>
        Public ReadOnly Property RowCount() As Integer
            Get
                If _table Is Nothing Then Return 0
                Return _table.Rows.Count
            End Get
        End Property

        ''' <summary>The rows held, Nothing when nothing is loaded.</summary>
        Protected Friend Property DataTable() As DataTable
            Get
                Return _table
            End Get
            Set(ByVal value As DataTable)
                _table = value
                If _table IsNot Nothing AndAlso _table.Rows.Count > 0 Then
                    _current = _table.Rows(0)
                Else
                    _current = Nothing
                End If
            End Set
        End Property

        ''' <summary>Makes the next row current; False (and no move) past the last row.</summary>
        Public Function MoveNext() As Boolean
            If _table Is Nothing OrElse _current Is Nothing Then Return False
            Dim index As Integer = _table.Rows.IndexOf(_current) + 1
            If index <= 0 OrElse index >= _table.Rows.Count Then Return False
            _current = _table.Rows(index)
            Return True
        End Function

        ''' <summary>
        ''' Adds an empty row and makes it current. With no data loaded, the table's columns are read
        ''' first so that every column exists and the ones left unset are sent as NULL.
        ''' </summary>
        Public Overridable Sub AddNew()
            If _table Is Nothing Then
                _table = Me.LoadEmptyTable()
            End If
            Dim row As DataRow = _table.NewRow()
            _table.Rows.Add(row)
            _current = row
        End Sub

        ''' <summary>Marks the current row for deletion by the next Save.</summary>
        Public Sub MarkAsDeleted()
            _current.Delete()
        End Sub

        ''' <summary>Drops the loaded rows and the query's where and aggregate parameters.</summary>
        Public Overridable Sub FlushData()
            _table = Nothing
            _current = Nothing
            If _query IsNot Nothing Then
                _query.FlushWhereParameters()
                _query.FlushAggregateParameters()
            End If
        End Sub

        ''' <summary>Writes the added, changed and deleted rows, then accepts the changes.</summary>
        Public Overridable Sub Save()
            If _table Is Nothing Then Return
            Me.SaveTable(_table)
            _table.AcceptChanges()
            If _current IsNot Nothing AndAlso _current.RowState = DataRowState.Detached Then
                Me.DataTable = _table
            End If
        End Sub

        ''' <summary>Runs a stored procedure or SQL text and holds the rows it returns.</summary>
        Protected Friend MustOverride Function LoadFromSql(ByVal sp As String, Optional ByVal parameters As ListDictionary = Nothing, Optional ByVal commandType As CommandType = CommandType.StoredProcedure) As Boolean

        ''' <summary>An empty table with the columns of QuerySource.</summary>
        Protected MustOverride Function LoadEmptyTable() As DataTable

        ''' <summary>Writes the table's changes through the insert, update and delete commands.</summary>
        Protected MustOverride Sub SaveTable(ByVal table As DataTable)

        Protected MustOverride Function GetInsertCommand() As IDbCommand
        Protected MustOverride Function GetUpdateCommand() As IDbCommand
        Protected MustOverride Function GetDeleteCommand() As IDbCommand

#Region "Column access"

        ''' <summary>True when the current row holds NULL in the column (or there is no such value).</summary>
        Public Function IsColumnNull(ByVal columnName As String) As Boolean
            If _current Is Nothing OrElse Not _current.Table.Columns.Contains(columnName) Then Return True
            Return _current.IsNull(columnName)
        End Function

        Public Sub SetColumnNull(ByVal columnName As String)
            _current(columnName) = DBNull.Value
        End Sub

        ' The typed getters convert the stored value; a NULL column cannot be converted and throws
        ' InvalidCastException, which is why the s_ properties check IsColumnNull first.

        Protected Function GetString(ByVal columnName As String) As String
            Return CStr(_current(columnName))
        End Function

        Protected Sub SetString(ByVal columnName As String, ByVal value As String)
            _current(columnName) = If(value Is Nothing, CObj(DBNull.Value), value)
        End Sub

        Protected Function GetInteger(ByVal columnName As String) As Integer
            Return CInt(_current(columnName))
        End Function

        Protected Sub SetInteger(ByVal columnName As String, ByVal value As Integer)
            _current(columnName) = value
        End Sub

        Protected Function GetDecimal(ByVal columnName As String) As Decimal
            Return CDec(_current(columnName))
        End Function

        Protected Sub SetDecimal(ByVal columnName As String, ByVal value As Decimal)
            _current(columnName) = value
        End Sub

        Protected Function GetDateTime(ByVal columnName As String) As DateTime
            Return CDate(_current(columnName))
        End Function

        Protected Sub SetDateTime(ByVal columnName As String, ByVal value As DateTime)
            _current(columnName) = value
        End Sub

        Protected Function GetByteArray(ByVal columnName As String) As Byte()
            Return DirectCast(_current(columnName), Byte())
        End Function

        ' The ...AsString getters give the column's value as text. The ...AsString setters only
        ' parse the text and return the typed value; the caller stores it through its typed property.

        Protected Function GetStringAsString(ByVal columnName As String) As String
            Return Me.GetString(columnName)
        End Function

        Protected Function SetStringAsString(ByVal columnName As String, ByVal value As String) As String
            Return value
        End Function

        Protected Function GetIntegerAsString(ByVal columnName As String) As String
            Return Me.GetInteger(columnName).ToString(CultureInfo.CurrentCulture)
        End Function

        Protected Function SetIntegerAsString(ByVal columnName As String, ByVal value As String) As Integer
            Return Integer.Parse(value, CultureInfo.CurrentCulture)
        End Function

        Protected Function GetDecimalAsString(ByVal columnName As String) As String
            Return Me.GetDecimal(columnName).ToString(CultureInfo.CurrentCulture)
        End Function

        Protected Function SetDecimalAsString(ByVal columnName As String, ByVal value As String) As Decimal
            Return Decimal.Parse(value, CultureInfo.CurrentCulture)
        End Function

        Protected Function GetDateTimeAsString(ByVal columnName As String) As String
            Return Me.GetDateTime(columnName).ToString(CultureInfo.CurrentCulture)
        End Function

        Protected Function SetDateTimeAsString(ByVal columnName As String, ByVal value As String) As DateTime
            Return DateTime.Parse(value, CultureInfo.CurrentCulture)
        End Function

#End Region

    End Class

End Namespace
