' Replaces the dOOdads library that the entity classes of CapaDatos import (namespace
' MyGeneration.dOOdads). Written from those classes and their comments: only the members they
' call and those that loading and saving through them need.

Imports System.Collections
Imports System.Collections.Specialized
Imports System.Configuration
Imports System.Data.SqlClient

Namespace MyGeneration.dOOdads

    ''' <summary>
    ''' What every entity inherits: loads and saves through System.Data.SqlClient on the connection
    ''' string MiConnectionString of the calling program's configuration.
    ''' </summary>
    Public MustInherit Class SqlClientEntity
        Inherits BusinessEntity

        Protected Friend Shared ReadOnly Property ConnectionString() As String
            Get
                Return ConfigurationManager.ConnectionStrings("MiConnectionString").ConnectionString
            End Get
        End Property

        ''' <summary>
        ''' Runs the stored procedure (or, with CommandType.Text, the SQL text) with the given
        ''' parameters (key: the SqlParameter, value: its value; the list may be Nothing), holds the
        ''' rows it returns and makes the first one current. True when at least one row came back.
        ''' </summary>
        Protected Friend Overrides Function LoadFromSql(ByVal sp As String, Optional ByVal parameters As ListDictionary = Nothing, Optional ByVal commandType As CommandType = CommandType.StoredProcedure) As Boolean
            Dim table As New DataTable(Me.MappingName)
            Using conn As New SqlConnection(ConnectionString)
                Using cmd As New SqlCommand(sp, conn)
                    cmd.CommandType = commandType
                    If parameters IsNot Nothing Then
                        For Each entry As DictionaryEntry In parameters
                            Dim p As SqlParameter = DirectCast(entry.Key, SqlParameter)
                            p.Value = If(entry.Value Is Nothing, DBNull.Value, entry.Value)
                            cmd.Parameters.Add(p)
                        Next
                    End If
                    Using adapter As New SqlDataAdapter(cmd)
                        adapter.Fill(table)
                    End Using
                End Using
            End Using
            Me.DataTable = table
            Return table.Rows.Count > 0
        End Function

        ''' <summary>Reads the columns of QuerySource through a SELECT that returns no rows.</summary>
        Protected Overrides Function LoadEmptyTable() As DataTable
            Dim table As New DataTable(Me.MappingName)
            Using conn As New SqlConnection(ConnectionString)
                Using cmd As New SqlCommand("SELECT * FROM [" & Me.QuerySource & "] WHERE 1 = 0", conn)
                    Using adapter As New SqlDataAdapter(cmd)
                        adapter.Fill(table)
                    End Using
                End Using
            End Using
            Return table
        End Function

        ''' <summary>
        ''' Sends added rows to the insert command, changed rows to the update command and deleted
        ''' rows to the delete command. Output parameters bound to a column (an identity key) are
        ''' written back into the row.
        ''' </summary>
        Protected Overrides Sub SaveTable(ByVal table As DataTable)
            Using conn As New SqlConnection(ConnectionString)
                Using adapter As New SqlDataAdapter()
                    adapter.InsertCommand = Me.PrepareCommand(Me.GetInsertCommand(), conn)
                    adapter.UpdateCommand = Me.PrepareCommand(Me.GetUpdateCommand(), conn)
                    adapter.DeleteCommand = Me.PrepareCommand(Me.GetDeleteCommand(), conn)
                    conn.Open()
                    adapter.Update(table)
                End Using
            End Using
        End Sub

        Private Function PrepareCommand(ByVal command As IDbCommand, ByVal conn As SqlConnection) As SqlCommand
            Dim cmd As SqlCommand = DirectCast(command, SqlCommand)
            cmd.Connection = conn
            Return cmd
        End Function

    End Class

End Namespace
