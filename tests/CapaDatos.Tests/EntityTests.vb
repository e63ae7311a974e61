' Loads, saves, filters, aggregates and nulls on real entity classes: TBLBANCOS (text key) and
' TBLDETALLESCOMPRAS (identity key written back on insert), then the round trip over every
' concrete entity class.
Imports System.Reflection
Imports CapaDatos
Imports MyGeneration.dOOdads

''' <summary>
''' All tests in the xUnit collection "Base" run one after another, never in parallel with each
''' other.
''' </summary>
<Collection("Base")>
Public Class EntityTests

    ''' <summary>
    ''' Inserts and saves one TBLBANCOS row, then returns the entity still on that row, so a caller
    ''' can change it and Save again as an update. cheque and sucursal go through the s_ string
    ''' setters.
    ''' </summary>
    Private Shared Function Banco(codigo As String, nombre As String, Optional cheque As String = Nothing, Optional sucursal As String = Nothing) As TBLBANCOS
        Dim b As New TBLBANCOS()
        b.AddNew()
        b.CODIGO = codigo
        b.NOMBRE = nombre
        b.s_NUMEROCHEQUE = cheque
        b.s_SUCURSAL = sucursal
        b.Save()
        Return b
    End Function

    ''' <summary>
    ''' Both rows are added to one entity and saved with a single Save. After LoadAll, the entity is
    ''' already on the first row, so the loop counts that row before MoveNext moves on. Only K1 and
    ''' K2 are checked by key, because the table may also hold rows from other tests.
    ''' </summary>
    <Fact>
    Public Sub LoadAll_LeeLaPrimeraFilaYRecorreLasDemas()
        Dim nuevos As New TBLBANCOS()
        For Each codigo In {"K1", "K2"}
            nuevos.AddNew()
            nuevos.CODIGO = codigo
            nuevos.NOMBRE = "Banco " & codigo
        Next
        nuevos.Save()

        Dim b As New TBLBANCOS()
        Assert.True(b.LoadAll())
        Dim vistos As New Dictionary(Of String, String)
        Dim filas = 0
        Do
            filas += 1
            vistos(b.CODIGO) = b.s_NOMBRE
        Loop While b.MoveNext()
        Assert.Equal(b.RowCount, filas)
        Assert.Equal("Banco K1", vistos("K1"))
        Assert.Equal("Banco K2", vistos("K2"))
    End Sub

    <Fact>
    Public Sub LoadByPrimaryKey_EncuentraLaFilaYDaFalseSinElla()
        Banco("L1", "Banco L1")
        Dim b As New TBLBANCOS()
        Assert.True(b.LoadByPrimaryKey("L1"))
        Assert.Equal("Banco L1", b.NOMBRE)
        ' L9 is never inserted, so the load gives False and leaves RowCount at 0 rather than the
        ' row loaded before.
        Assert.False(b.LoadByPrimaryKey("L9"))
        Assert.Equal(0, b.RowCount)
    End Sub

    ''' <summary>
    ''' After Save, Id reads the current row, which is the last one added. The test expects the two
    ''' identities to be consecutive, so segundo - 1 is the first row. Numero comes back with
    ''' trailing blanks, so it is compared after TrimEnd.
    ''' </summary>
    <Fact>
    Public Sub AddNew_Save_DevuelveLaIdentidadALaFila()
        Dim d As New TBLDETALLESCOMPRAS()
        d.AddNew()
        d.Numero = "E3-1"
        d.Cantidad = 2
        d.AddNew()
        d.Numero = "E3-2"
        d.Cantidad = 3
        d.Save()
        Dim segundo = d.Id
        Assert.True(segundo > 0)

        Dim leido As New TBLDETALLESCOMPRAS()
        Assert.True(leido.LoadByPrimaryKey(segundo))
        Assert.Equal("E3-2", leido.Numero.TrimEnd())
        Assert.True(leido.LoadByPrimaryKey(segundo - 1))
        Assert.Equal("E3-1", leido.Numero.TrimEnd())
    End Sub

    ''' <summary>
    ''' Banco returns the entity on the row it just saved, so this second Save must update that row
    ''' rather than insert a new one.
    ''' </summary>
    <Fact>
    Public Sub CambioGuardadoSeVeAlRecargar()
        Dim b = Banco("M1", "Antes")
        b.NOMBRE = "Despues"
        b.Save()
        Dim leido As New TBLBANCOS()
        Assert.True(leido.LoadByPrimaryKey("M1"))
        Assert.Equal("Despues", leido.NOMBRE)
    End Sub

    <Fact>
    Public Sub MarkAsDeleted_Save_BorraLaFila()
        Banco("N1", "Borrar")
        Dim b As New TBLBANCOS()
        Assert.True(b.LoadByPrimaryKey("N1"))
        b.MarkAsDeleted()
        b.Save()
        Assert.False(New TBLBANCOS().LoadByPrimaryKey("N1"))
    End Sub

    ''' <summary>
    ''' Three rows in branch E6 have cheque numbers 101, 105 and 109. The first condition is
    ''' NUMEROCHEQUE &gt;= 00000102, and TearOff adds a second condition on the same column, &lt;=
    ''' 00000108. The numbers are zero-padded to the same width, so comparing them as text keeps
    ''' numeric order, and only 00000105 (P2) is in range.
    ''' </summary>
    <Fact>
    Public Sub Where_RangoConDosCondicionesEnUnaColumna_YWhereClauseReset()
        Banco("P1", "Rango", "00000101", "E6")
        Banco("P2", "Rango", "00000105", "E6")
        Banco("P3", "Rango", "00000109", "E6")

        Dim b As New TBLBANCOS()
        b.Where.SUCURSAL.Value = "E6"
        b.Where.NUMEROCHEQUE.Value = "00000102"
        b.Where.NUMEROCHEQUE.Operator = WhereParameter.Operand.GreaterThanOrEqual
        Dim hasta = b.Where.TearOff.NUMEROCHEQUE
        hasta.Value = "00000108"
        hasta.Operator = WhereParameter.Operand.LessThanOrEqual
        Assert.True(b.Query.Load())
        Assert.Equal(1, b.RowCount)
        Assert.Equal("P2", b.CODIGO)

        ' After the reset, only the branch condition is left, so all three rows match.
        b.Where.WhereClauseReset()
        b.Where.SUCURSAL.Value = "E6"
        Assert.True(b.Query.Load())
        Assert.Equal(3, b.RowCount)
    End Sub

    <Fact>
    Public Sub Aggregate_SumaLeidaPorLaPropiedad_YAggregateClauseReset()
        Dim d As New TBLDETALLESCOMPRAS()
        ' Sum over E7: 2.5 + 4 + 10 = 16.5, returned as a single row that is read through the
        ' typed Cantidad property.
        For Each cantidad In {2.5D, 4D, 10D}
            d.AddNew()
            d.Numero = "E7"
            d.Cantidad = cantidad
        Next
        d.Save()

        Dim q As New TBLDETALLESCOMPRAS()
        q.Where.Numero.Value = "E7"
        q.Aggregate.Cantidad.Function = AggregateParameter.Func.Sum
        Assert.True(q.Query.Load())
        Assert.Equal(1, q.RowCount)
        Assert.Equal(16.5D, q.Cantidad)

        ' With the aggregate cleared, the Where on Numero still holds, so the three detail rows
        ' come back.
        q.Aggregate.AggregateClauseReset()
        Assert.True(q.Query.Load())
        Assert.Equal(3, q.RowCount)
    End Sub

    <Fact>
    Public Sub Nulos_s_IsColumnNull_SetColumnNull_YFlushData()
        Dim d As New TBLDETALLESCOMPRAS()
        d.AddNew()
        ' An empty string through an s_ setter makes the column NULL, as the IsColumnNull check
        ' before Save shows. s_Valor parses "7" into the decimal 7. Referencia is set first and
        ' then nulled.
        d.s_Numero = "E8"
        d.s_Descripcion = ""
        d.s_Cantidad = ""
        d.s_Valor = "7"
        d.Referencia = "R"
        d.SetColumnNull("Referencia")
        Assert.True(d.IsColumnNull("Descripcion"))
        d.Save()

        Dim leido As New TBLDETALLESCOMPRAS()
        Assert.True(leido.LoadByPrimaryKey(d.Id))
        Assert.True(leido.IsColumnNull("Descripcion"))
        Assert.True(leido.IsColumnNull("Cantidad"))
        Assert.True(leido.IsColumnNull("Referencia"))
        Assert.Equal("", leido.s_Descripcion)
        Assert.Equal("", leido.s_Cantidad)
        Assert.Equal(7D, leido.Valor)
        Assert.Equal("E8", leido.s_Numero.TrimEnd())

        ' A second row, so that a load with neither the where nor the aggregate gives more than one.
        d.AddNew()
        d.Numero = "E8-2"
        d.Save()
        leido.Where.Numero.Value = "no existe"
        leido.Aggregate.Cantidad.Function = AggregateParameter.Func.Sum
        ' After FlushData, RowCount is 0. The reload then gives more than one row, which the "no
        ' existe" filter (no rows) or the Sum (one row) would both prevent, so FlushData must
        ' clear the where and the aggregate as well.
        leido.FlushData()
        Assert.Equal(0, leido.RowCount)
        Assert.True(leido.Query.Load())
        Assert.True(leido.RowCount > 1)
    End Sub

    ' The round trip over every concrete entity class, a row of its own each: AddNew, every column set
    ' through its typed property, Save, LoadAll, LoadByPrimaryKey (identity keys read back from
    ' the row), one non-key column changed, Save, reload, MarkAsDeleted, Save, key gone.
    <Fact>
    Public Sub CadaClaseDeEntidad_InsertaCargaCambiaYBorra()
        ' Every non-abstract subclass of SqlClientEntity in the assembly, ordered by name so the
        ' failure list keeps the same order from run to run.
        Dim clases = GetType(TBLBANCOS).Assembly.GetTypes().
            Where(Function(t) Not t.IsAbstract AndAlso t.IsSubclassOf(GetType(SqlClientEntity))).
            OrderBy(Function(t) t.Name).ToList()
        ' Failures are collected rather than asserted per class, so one run reports every failing
        ' class, each with the step held in paso.
        Dim fallos As New List(Of String)
        For Each t In clases
            Dim paso = "AddNew"
            Try
                Dim e = CType(Activator.CreateInstance(t), SqlClientEntity)
                e.AddNew()
                ' The non-public GetInsertCommand is called through reflection. The SourceColumn
                ' of each parameter that is not Input marks a column the insert fills in, such as
                ' an identity, so the test does not set it.
                Dim salida = CType(t.GetMethod("GetInsertCommand", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(e, Nothing), SqlClient.SqlCommand).
                    Parameters.Cast(Of SqlClient.SqlParameter)().Where(Function(p) p.Direction <> ParameterDirection.Input).Select(Function(p) p.SourceColumn).ToList()
                Dim cargar = t.GetMethod("LoadByPrimaryKey")
                ' Key properties are found by matching LoadByPrimaryKey's parameter names to
                ' properties, ignoring case, so they line up with that method's argument order.
                Dim claves = cargar.GetParameters().Select(Function(p) t.GetProperty(p.Name, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)).ToList()
                Dim columnas = ColumnasDe(t).Where(Function(c) Not salida.Contains(c.Prop.Name, StringComparer.OrdinalIgnoreCase)).ToList()
                Dim valores As New Dictionary(Of PropertyInfo, Object)
                paso = "set"
                For Each c In columnas
                    valores(c.Prop) = Valor(c.Prop.PropertyType, c.Size)
                    c.Prop.SetValue(e, valores(c.Prop))
                Next
                paso = "Save (insert)"
                e.Save()
                paso = "key after insert"
                ' The key is read after Save, so an identity written back by the insert is used.
                Dim clave = claves.Select(Function(p) p.GetValue(e)).ToArray()

                paso = "LoadAll"
                If Not CBool(t.GetMethod("LoadAll").Invoke(Activator.CreateInstance(t), Nothing)) Then Throw New Exception("LoadAll gave False after an insert")
                paso = "LoadByPrimaryKey"
                Dim f = CType(Activator.CreateInstance(t), SqlClientEntity)
                If Not CBool(cargar.Invoke(f, clave)) Then Throw New Exception("the inserted row was not found")
                Comparar(f, valores)

                ' The first writable non-key column is changed. FirstOrDefault on the value tuple
                ' gives a default tuple with Prop Nothing when every column is a key, and then the
                ' update step is skipped.
                Dim cambiar = columnas.FirstOrDefault(Function(c) Not claves.Contains(c.Prop))
                If cambiar.Prop IsNot Nothing Then
                    paso = "Save (update)"
                    ' Only the changed column is checked after the reload.
                    valores.Clear()
                    valores(cambiar.Prop) = Valor(cambiar.Prop.PropertyType, cambiar.Size)
                    cambiar.Prop.SetValue(f, valores(cambiar.Prop))
                    f.Save()
                    paso = "reload after update"
                    f = CType(Activator.CreateInstance(t), SqlClientEntity)
                    If Not CBool(cargar.Invoke(f, clave)) Then Throw New Exception("the updated row was not found")
                    Comparar(f, valores)
                End If

                paso = "Save (delete)"
                f.MarkAsDeleted()
                f.Save()
                paso = "LoadByPrimaryKey after delete"
                If CBool(cargar.Invoke(Activator.CreateInstance(t), clave)) Then Throw New Exception("the deleted row is still there")
            Catch ex As Exception
                ' Invoke wraps exceptions from the called method in TargetInvocationException, so
                ' the inner exception is reported instead, which names the real cause.
                Dim causa = If(TypeOf ex Is TargetInvocationException AndAlso ex.InnerException IsNot Nothing, ex.InnerException, ex)
                fallos.Add($"{t.Name} [{paso}]: {causa.GetType().Name}: {causa.Message}")
            End Try
        Next
        Assert.True(fallos.Count = 0, $"{fallos.Count} of {clases.Count} entity classes fail:{vbLf}{String.Join(vbLf, fallos)}")
        ' The fixed count makes the test fail when an entity class is added or removed, until the
        ' expected number is changed.
        Assert.True(clases.Count = 154, $"{clases.Count} entity classes, expected 154: {String.Join(", ", clases.Select(Function(t) t.Name))}")
    End Sub

    ''' <summary>The typed properties named like the class's Parameters, with the parameter's size.</summary>
    Private Shared Function ColumnasDe(t As Type) As List(Of (Prop As PropertyInfo, Size As Integer))
        ' Walks up to the class directly under SqlClientEntity, because the nested Parameters type
        ' is looked up there, while t may derive from that class.
        Dim b = t
        Do Until b.BaseType Is GetType(SqlClientEntity)
            b = b.BaseType
        Loop
        Dim lista As New List(Of (Prop As PropertyInfo, Size As Integer))
        For Each pp In b.GetNestedType("Parameters", BindingFlags.NonPublic).GetProperties(BindingFlags.Public Or BindingFlags.Static)
            Dim prop = t.GetProperty(pp.Name, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            ' Only Parameters entries that match a writable property of t, ignoring case, are
            ' kept. Size comes from the SqlParameter that the static property returns.
            If prop IsNot Nothing AndAlso prop.CanWrite Then lista.Add((prop, CType(pp.GetValue(Nothing), SqlClient.SqlParameter).Size))
        Next
        Return lista
    End Function

    ''' <summary>
    ''' One counter for all calls and all classes, so every generated value differs from the values
    ''' before it.
    ''' </summary>
    Private Shared _contador As Integer

    ''' <summary>A value of the property's type that fits the column; texts and integers are unique.</summary>
    Private Shared Function Valor(tipo As Type, size As Integer) As Object
        ' For example, with the counter at 26: an Integer gives 26; a Decimal gives 26 Mod 90 + 1
        ' = 27, always between 1 and 90; a DateTime gives the base day plus 26 days; a text gives
        ' "W0001A", or its last four characters "001A" when the size is 4. Any other type gets the
        ' text form.
        _contador += 1
        If tipo Is GetType(Integer) Then Return _contador
        If tipo Is GetType(Decimal) Then Return CDec(_contador Mod 90 + 1)
        If tipo Is GetType(DateTime) Then Return New DateTime(2024, 1, 1).AddDays(_contador)
        Dim texto = "W" & _contador.ToString("X5")
        Return If(size > 0 AndAlso texto.Length > size, texto.Substring(texto.Length - size), texto)
    End Function

    Private Shared Sub Comparar(e As SqlClientEntity, valores As Dictionary(Of PropertyInfo, Object))
        For Each kv In valores
            Dim leido = kv.Key.GetValue(e)
            ' Strings are compared after TrimEnd because padded columns come back with trailing
            ' blanks. Other values use Equals, so the value read must box the same type as the
            ' value written, and Decimal equality ignores trailing zeros (27D equals 27.00D).
            Dim igual = If(TypeOf leido Is String, CStr(leido).TrimEnd() = CStr(kv.Value), leido.Equals(kv.Value))
            If Not igual Then Throw New Exception($"{kv.Key.Name}: wrote {kv.Value}, read {leido}")
        Next
    End Sub
End Class
