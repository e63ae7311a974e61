' The project's own queries, through the classes that hold them, and the rules
' they rest on (Terminal branches, paging, IDENT_CURRENT, empty sums, wrong SQL).
Imports System.Data.SqlClient
Imports CapaDatos

<Collection("Base")>
Public Class QueryTests
    Implements IDisposable

    ''' <summary>
    ''' The pool holds one connection (StandIn): a query that leaves its connection open makes this
    ''' open wait and fail, and so its test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' ConfigurationManager is read here after StandIn has rewritten MiConnectionString, so the
        ' open draws from the same one-connection pool as the queries just tested, and runs once
        ' after each test because xUnit disposes the class instance it made for that test.
        Using conexion As New SqlConnection(Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ConnectionString)
            conexion.Open()
        End Using
    End Sub

    <Fact>
    Public Sub ListarFacturasPorNumero_RamasDeTerminal_YPorNit()
        Dim f As New TBLFACTURAS()
        ' Both rows share NIT C1NIT77 and differ in NUMERO and DOCUMENTO; one Save after two
        ' AddNew calls is expected to write both.
        For Each par In {("C1F-001", "T1"), ("C1F-002", "T2")}
            f.AddNew()
            f.NUMERO = par.Item1
            f.DOCUMENTO = par.Item2
            f.NIT = "C1NIT77"
        Next
        f.Save()

        ' With an empty terminal no DOCUMENTO filter applies, and "1F-00" lies inside both
        ' numbers, so the search matches a part of the number and not only its start.
        Assert.Equal(2, f.ListarFacturasPorNumero("1F-00", "").Rows.Count)
        Dim t1 = f.ListarFacturasPorNumero("1F-00", "T1")
        ' TrimEnd lets the check pass whether or not the stored number is padded to its column
        ' width.
        Assert.Equal("C1F-001", CStr(t1.Rows.Cast(Of DataRow)().Single()("NUMERO")).TrimEnd())
        ' "SINTERMINAL" is expected to act like the empty terminal, giving both rows rather than
        ' none.
        Assert.Equal(2, f.ListarFacturasPorNumero("1F-00", "SINTERMINAL").Rows.Count)
        ' The NIT search also matches a part: "NIT77" lies inside C1NIT77, while "NIT78" lies in
        ' no row and gives an empty table.
        Assert.Equal(2, f.ListarFacturasPorNit("NIT77").Rows.Count)
        Assert.Equal(0, f.ListarFacturasPorNit("NIT78").Rows.Count)
    End Sub

    <Fact>
    Public Sub Productos_ReferenciasConNombres_BusquedaYTotal()
        Dim p As New TBLPRODUCTOS()
        For i = 1 To 3
            p.AddNew()
            p.REFERENCIA = "C2P-" & i
            ' The third product is left without NOMBRE to show what CampoCombo becomes when the
            ' name is absent.
            If i < 3 Then p.NOMBRE = "Prod " & i
        Next
        p.Save()

        ' Keying by REFERENCIA checks each row regardless of order; ToDictionary throws if one
        ' reference comes back twice.
        Dim combos = p.ListarRefereciasConNombres().Rows.Cast(Of DataRow)().ToDictionary(Function(r) CStr(r("REFERENCIA")), Function(r) r("CampoCombo"))
        ' CampoCombo is the reference, ten spaces, then the name: "C2P-2" + 10 spaces + "Prod 2".
        Assert.Equal("C2P-2" & Space(10) & "Prod 2", CStr(combos("C2P-2")))
        ' Without a name the whole combo value is DBNull, not the bare reference.
        Assert.IsType(Of DBNull)(combos("C2P-3"))
        Assert.Equal(3, p.ListarProductosPorReferencia("2P-").Rows.Count)
        ' The count applies the same partial match as the search: the three C2P rows give 3, and
        ' "2P-9" fits none and gives 0.
        Assert.Equal(3, p.TotalRegistros(0, 0, "2P-"))
        Assert.Equal(0, p.TotalRegistros(0, 0, "2P-9"))
    End Sub

    <Fact>
    Public Sub ListarPaginarPorReferencia_SaltaYCorta()
        Dim p As New TBLPRODUCTOS()
        ' OTRA-1 does not fit the PAG- filter, so only the unfiltered calls see it.
        p.AddNew()
        p.REFERENCIA = "OTRA-1"
        For i = 1 To 5
            p.AddNew()
            p.REFERENCIA = "PAG-" & i
        Next
        p.Save()
        ' The total is read rather than assumed, since earlier tests in the collection leave their
        ' products in the same database.
        Dim total = p.TotalRegistros(0, 0, "")

        ' The arguments are rows to skip, page size and filter: the first page skips 0 and takes
        ' 2, the second skips 2 and takes 2.
        Dim primera = p.ListarPaginarPorReferencia(0, 2, "")
        Dim segunda = p.ListarPaginarPorReferencia(2, 2, "")
        Assert.Equal(2, primera.Rows.Count)
        Assert.Equal(2, segunda.Rows.Count)
        Dim refs = Function(t As DataTable) t.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("REFERENCIA")))
        ' Disjoint pages show the offset really skips the rows of the first page.
        Assert.Empty(refs(primera).Intersect(refs(segunda)))
        ' A page size beyond the total gives every row, offset total - 1 leaves one row, and
        ' offset total leaves none.
        Assert.Equal(total, p.ListarPaginarPorReferencia(0, total + 5, "").Rows.Count)
        Assert.Single(p.ListarPaginarPorReferencia(total - 1, 5, "").Rows)
        Assert.Empty(p.ListarPaginarPorReferencia(total, 5, "").Rows)
        ' OTRA-1 sorts and was saved before the PAG- rows; Codigo leaves it out of the page.
        Assert.Equal({"PAG-3", "PAG-4"}, refs(p.ListarPaginarPorReferencia(2, 2, "PAG-")).ToArray())
    End Sub

    <Fact>
    Public Sub Kardex_SaldoEsInicialMasEntradasMenosSalidas()
        ' The month is used by no other test in this class, so only the rows written here fall in
        ' it.
        Const Mes = "203001", Ref = "C3REF"
        Dim p As New TBLPRODUCTOS()
        p.AddNew()
        p.REFERENCIA = Ref
        p.NOMBRE = "Kardex"
        p.Save()
        ' SALDOINICIAL, COMPRAS, ENTRADASESPECIALES, VENTAS, SALIDASESPECIALES
        Dim m As New TBLMOVIMIENTOS()
        ' Each balance is SALDOINICIAL + COMPRAS + ENTRADASESPECIALES - VENTAS -
        ' SALIDASESPECIALES: K31 gives 100 + 40 + 5 - 60 - 10 = 75, K32 gives 10 - 3 = 7.
        For Each fila In {("K31", 100D, 40D, 5D, 60D, 10D), ("K32", 10D, 0D, 0D, 3D, 0D)}
            m.AddNew()
            m.BODEGA = fila.Item1 : m.MES = Mes : m.CCOSTOS = "CC" : m.REFERENCIA = Ref
            m.SALDOINICIAL = fila.Item2 : m.COMPRAS = fila.Item3 : m.ENTRADASESPECIALES = fila.Item4
            m.VENTAS = fila.Item5 : m.SALIDASESPECIALES = fila.Item6
        Next
        m.Save()
        ' The production row has its own balance, 20 + 7 + 1 - 5 - 2 = 21, which none of the
        ' TBLMOVIMIENTOS queries above may include.
        Dim mp As New TBLMOVIMIENTOSPRODUCCION()
        mp.AddNew()
        mp.BODEGA = "K31" : mp.MES = Mes : mp.CCOSTOS = "CC" : mp.REFERENCIA = Ref : mp.LOTE = "L1" : mp.ROLLO = "R1"
        mp.SALDOINICIAL = 20 : mp.COMPRAS = 7 : mp.ENTRADASESPECIALES = 1 : mp.VENTAS = 5 : mp.SALIDASESPECIALES = 2
        mp.Save()

        ' Balances are sorted so the checks do not depend on the row order of the query.
        Dim saldos = Function(t As DataTable) t.Rows.Cast(Of DataRow)().Select(Function(r) CDec(r("SALDO"))).OrderBy(Function(s) s).ToArray()
        ' By month and reference both warehouses come back; the B variant is filtered by warehouse
        ' K31 alone and PorBodegaL by K32.
        Assert.Equal({7D, 75D}, saldos(m.CargarKardexSaldos(Mes, Ref)))
        Assert.Equal({75D}, saldos(m.CargarKardexSaldosB(Mes, "K31")))
        Assert.Equal({7D}, saldos(m.CargarKardexSaldosPorBodegaL(Mes, "K32")))
        Assert.Equal({75D}, saldos(m.CargarKardexSaldosNuevo(Mes, Ref, "K31")))
        Assert.Equal(75D, m.CargarKardexSaldosPorBodega(Mes, Ref, "K31"))
        Assert.Equal(7D, m.CargarKardexSaldosPorBodegaB(Mes, Ref, "K32"))
        Assert.Equal(75D, m.CargarKardexSaldosPorBodegaOrganizado(Mes, Ref, "K31"))
        ' An unknown warehouse gives a balance of 0, not an exception.
        Assert.Equal(0D, m.CargarKardexSaldosPorBodegaB(Mes, Ref, "K39"))
        Dim prod = m.CargarKardexSaldosProduccion(Mes, Ref, "K31")
        ' Only the production row can yield 21, and the result also carries the product's saved
        ' name and the row's ROLLO.
        Assert.Equal({21D}, saldos(prod))
        Assert.Equal("Kardex", CStr(prod.Rows(0)("NOMBRE")))
        Assert.Equal("R1", CStr(prod.Rows(0)("ROLLO")))
        Assert.Equal({21D}, saldos(m.CargarKardexSaldosProduccionLista(Mes, Ref)))
    End Sub

    <Fact>
    Public Sub CuentasPorCobrar_SaldoVencidasYConsulta()
        Dim c As New TBLCUENTASXCOBRAR()
        ' valor - creditos: 90 due 30 days ago, -30 due 30 days ago, 50 due 5 days ago (within the 10 days)
        For Each fila In {("C4-1", 100D, 10D, -30), ("C4-2", 0D, 30D, -30), ("C4-3", 50D, 0D, -5)}
            c.AddNew()
            c.Numero = fila.Item1 : c.Mes = "202402" : c.Nit = "C4NIT"
            c.Valor = fila.Item2 : c.Saldo_ini_mes = 0 : c.Debitos = 0 : c.Creditos = fila.Item3
            ' Due dates are relative to today, so the overdue count does not change with the day
            ' the tests run.
            c.Vencimiento = DateTime.Today.AddDays(fila.Item4)
        Next
        c.Save()

        Assert.Equal(140D, c.Saldo("C4NIT", "202402"))
        ' Of the two rows 30 days past due only C4-1 owes a positive amount, so the expected count
        ' is 1.
        Assert.Equal(1, c.RetornarFacturasVencidas("C4NIT", "202402"))
        ' The SQL text runs as given, and the returned table is named after the second argument.
        Dim filas = c.CargarDataTableGenerico("SELECT numero FROM TBLCUENTASXCOBRAR WHERE nit = 'C4NIT'", "CXC")
        Assert.Equal("CXC", filas.TableName)
        Assert.Equal(3, filas.Rows.Count)
    End Sub

    <Fact>
    Public Sub CuentasPorPagar_SaldoYConsulta()
        Dim c As New TBLCUENTASXPAGAR()
        ' opening row: 500 - (100 + 50); row of the month: 200 - (0 + 300)
        For Each fila In {("C4P-1", 1, 0D, 500D, 100D, 50D), ("C4P-2", 0, 200D, 0D, 0D, 300D)}
            c.AddNew()
            c.Numero = fila.Item1 : c.Mes = "202402" : c.Nit = "C4PROV"
            ' Saldo_inicial is 1 on the opening row and 0 on the row of the month.
            c.Saldo_inicial = fila.Item2 : c.Valor = fila.Item3 : c.Saldo_ini_mes = fila.Item4
            c.Debitos = fila.Item5 : c.Creditos = fila.Item6
        Next
        c.Save()

        Assert.Equal(2, c.CargarDataTableGenerico("SELECT * FROM TBLCUENTASXPAGAR WHERE nit = 'C4PROV'", "CXP").Rows.Count)
        ' 350 from the opening row plus -100 from the row of the month gives 250.
        Assert.Equal(250D, c.Saldo("C4PROV", "202402"))
    End Sub

    <Fact>
    Public Sub SaldoSinFilasEsCero()
        ' A Nit and month with no rows must give 0, not DBNull or an exception.
        Assert.Equal(0D, New TBLCUENTASXCOBRAR().Saldo("NADIE", "209901"))
        Assert.Equal(0D, New TBLCUENTASXPAGAR().Saldo("NADIE", "209901"))
    End Sub

    <Fact>
    Public Sub UltimaIdentidadEmitida()
        Dim e As New TBLENTRADASESPECIALES()
        e.AddNew()
        e.MES = "202403"
        e.Save()
        ' Save is expected to fill NUMERO with the generated identity, and both methods, one on
        ' the class's connection and one on a passed string, must return it.
        Assert.Equal(e.NUMERO, e.UltimoEntradaEspecialInsertada())
        Assert.Equal(e.NUMERO, e.UltimoEntradaEspecialInsertada2(Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ConnectionString))

        ' Tables without an identity column: IDENT_CURRENT is NULL, the methods give 0.
        Dim s As New TBLSALIDASESPECIALES()
        s.AddNew()
        s.NUMERO = "C5-1"
        s.Save()
        Assert.Equal(0, s.UltimaSalidaEspecialInsertada())
        ' A 0 here, while TBLENTRADASESPECIALES now has an identity, shows this call reads the
        ' table of its own class.
        Assert.Equal(0, s.UltimoEntradaEspecialInsertada2(Configuration.ConfigurationManager.ConnectionStrings("MiConnectionString").ConnectionString))
        ' Fresh instances with no saved rows suffice, since IDENT_CURRENT depends on the table,
        ' not on the instance.
        Assert.Equal(0, New TBLRECIBOSCAJA().UltimoFacturaInsertada())
        Assert.Equal(0, New TBLFACTURAS().UltimoFacturaInsertada())
    End Sub

    <Fact>
    Public Sub IdentCurrentDeTablaSinFilasEsLaSemilla()
        ' TBLCOMPRAS (IDENTITY(1,1)) gets no rows from any class: SQL Server reports the seed.
        Assert.Equal(1, New TBLCOMPRAS().UltimoCompraInsertada())
    End Sub

    <Fact>
    Public Sub BuscarDocumentoPorParteDelNumero()
        ' All seven tables get one number, so one pair of search texts tests them all: "6X12" lies
        ' inside it and "6X13" does not.
        Const Numero = "C6X123"
        Dim compra As New TBLCOMPRAS() : compra.AddNew() : compra.Numero = Numero : compra.Save()
        Dim gasto As New TBLGASTOS() : gasto.AddNew() : gasto.Numero = Numero : gasto.Save()
        Dim egreso As New TBLEGRESOS() : egreso.AddNew() : egreso.Numero = Numero : egreso.Save()
        Dim cotizacion As New TBLCOTIZACIONES() : cotizacion.AddNew() : cotizacion.Numero = Numero : cotizacion.Save()
        Dim orden As New TBLORDENESCOMPRAS() : orden.AddNew() : orden.Numero = Numero : orden.Save()
        Dim nota As New TBLNOTASDEBITOCXP() : nota.AddNew() : nota.Numero = Numero : nota.Save()
        Dim produccion As New TBLORDENESPRODUCCION() : produccion.AddNew() : produccion.Numero = Numero : produccion.Save()

        ' Several methods carry another table's name (ListarComprasPorNumero on TBLGASTOS,
        ' ListarFacturasPorNumero on three classes); the key is the table each one is expected to
        ' search.
        Dim busquedas As New Dictionary(Of String, Func(Of String, DataTable)) From {
            {"TBLCOMPRAS", AddressOf compra.ListarComprasPorNumero},
            {"TBLGASTOS", AddressOf gasto.ListarComprasPorNumero},
            {"TBLEGRESOS", AddressOf egreso.ListarEgresosPorNumero},
            {"TBLCOTIZACIONES", AddressOf cotizacion.ListarFacturasPorNumero},
            {"TBLORDENESCOMPRAS", AddressOf orden.ListarFacturasPorNumero},
            {"TBLNOTASDEBITOCXP", AddressOf nota.ListarNotasPorNumero},
            {"TBLORDENESPRODUCCION", AddressOf produccion.ListarFacturasPorNumero}}
        For Each b In busquedas
            ' DataRow lookup ignores case when no two columns differ only in case, so "numero"
            ' finds the column however it is spelled.
            Dim hallados = b.Value("6X12").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("numero")).TrimEnd()).ToArray()
            ' The message names the table and the rows found, so a failure shows which of the
            ' seven searches went wrong.
            Assert.True({Numero}.SequenceEqual(hallados), $"{b.Key}: found [{String.Join(", ", hallados)}]")
            Assert.True(b.Value("6X13").Rows.Count = 0, b.Key & ": found a number that does not contain 6X13")
        Next
    End Sub

    <Fact>
    Public Sub ColumnasDeLaTablaYSqlLibre()
        ' The key is the table name given to NombreColumnasGenerico and put into the SELECT;
        ' compras1_2000 and recibos1_2000 are tables other than those the class names show.
        Dim clases As New Dictionary(Of String, (Columnas As Func(Of String, DataTable), Sql As Func(Of String, String, DataTable))) From {
            {"compras1_2000", (AddressOf New TBLCOMPRAS().NombreColumnasGenerico, AddressOf New TBLCOMPRAS().CargarDataTableGenerico)},
            {"TBLENTRADASESPECIALES", (AddressOf New TBLENTRADASESPECIALES().NombreColumnasGenerico, AddressOf New TBLENTRADASESPECIALES().CargarDataTableGenerico)},
            {"TBLSALIDASESPECIALES", (AddressOf New TBLSALIDASESPECIALES().NombreColumnasGenerico, AddressOf New TBLSALIDASESPECIALES().CargarDataTableGenerico)},
            {"recibos1_2000", (AddressOf New TBLRECIBOSCAJA().NombreColumnasGenerico, AddressOf New TBLRECIBOSCAJA().CargarDataTableGenerico)},
            {"TBLFACTURASN", (AddressOf New TBLFACTURAS().NombreColumnasGenerico, AddressOf New TBLFACTURAS().CargarDataTableGenerico)}}
        For Each c In clases
            ' Schema rows are ordered by ORDINAL_POSITION because SELECT * returns columns in that
            ' order.
            Dim porEsquema = c.Value.Columnas(c.Key).Rows.Cast(Of DataRow)().
                OrderBy(Function(r) Convert.ToInt32(r("ORDINAL_POSITION"))).Select(Function(r) CStr(r("COLUMN_NAME"))).ToArray()
            Dim tabla = c.Value.Sql("SELECT * FROM " & c.Key, "Libre")
            Assert.Equal("Libre", tabla.TableName)
            Assert.NotEmpty(porEsquema)
            ' Expected names come from the free query and actual ones from the schema: the same
            ' names in the same order.
            Assert.Equal(tabla.Columns.Cast(Of DataColumn)().Select(Function(col) col.ColumnName).ToArray(), porEsquema)
        Next
    End Sub

    <Fact>
    Public Sub SqlErroneoDaSqlException()
        ' Misspelled keywords must reach the caller as SqlException rather than an empty or null
        ' table.
        Assert.Throws(Of SqlException)(Function() New TBLCUENTASXCOBRAR().CargarDataTableGenerico("SELEC * FORM TBLCUENTASXCOBRAR", "X"))
        Assert.Throws(Of SqlException)(Function() New TBLSALIDASESPECIALES().CargarDataTableGenerico("SELEC * FORM TBLSALIDASESPECIALES", "X"))
    End Sub
End Class
