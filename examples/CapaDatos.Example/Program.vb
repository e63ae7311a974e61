' The one short example of CapaDatos: writes a few rows through the entity classes and reads them
' back through LoadAll, LoadByPrimaryKey, a Where filter and the project's own queries.
' App.config names MiConnectionString; start the SQL Server stand-in first (see the README).

Imports System.Data
Imports MyGeneration.dOOdads

''' <summary>
''' Rows are written through entity classes and read back through LoadAll, LoadByPrimaryKey, a Where
''' filter and the project's own queries; Main runs the cleanup first, then all writes, then all
''' reads.
''' </summary>
Module Program

    ' The example's own keys. Its rows are deleted at the start, so it can run again.
    Const Ref1 As String = "EJ-001"
    Const Ref2 As String = "EJ-002"
    ''' <summary>
    ''' The invoice's key in TBLFACTURAS and the NUMERO its line carries, so the cleanup can find
    ''' both rows from this one value.
    ''' </summary>
    Const NumeroFactura As String = "EJ-0001"
    Const Mes As String = "202601"
    ''' <summary>
    ''' Bodega, Mes, CCostos and a reference make up the four-part key the cleanup passes to
    ''' TBLMOVIMIENTOS.LoadByPrimaryKey, so AgregarMovimiento writes these same constants.
    ''' </summary>
    Const Bodega As String = "001"
    Const CCostos As String = "CC1"

    ''' <summary>
    ''' Cleanup runs first, so the inserts below don't meet rows left by an earlier run, and every
    ''' write comes before any read, so each read finds the example's rows.
    ''' </summary>
    Sub Main()
        BorrarFilasDelEjemplo()

        ' --- Writing: AddNew, properties, Save ---------------------------------------------
        Dim productos As New TBLPRODUCTOS()
        ' Two AddNew calls on one object add two new rows to it; each property set goes to the row
        ' added last, and the one Save below writes both.
        productos.AddNew()
        productos.REFERENCIA = Ref1
        productos.NOMBRE = "Tornillo 1/4"
        productos.UNIDADMEDIDA = "UND"
        productos.PRECIOVENTA1 = 1200D
        productos.PRECIOVENTA2 = 1100D
        productos.PRECIOVENTA3 = 1000D
        productos.AddNew()
        productos.REFERENCIA = Ref2
        productos.NOMBRE = "Tuerca 1/4"
        productos.UNIDADMEDIDA = "UND"
        productos.PRECIOVENTA1 = 300D
        productos.PRECIOVENTA2 = 280D
        productos.PRECIOVENTA3 = 250D
        productos.Save()
        Console.WriteLine("Saved products " & Ref1 & " and " & Ref2)

        Dim factura As New TBLFACTURAS()
        factura.AddNew()
        factura.NUMERO = NumeroFactura
        factura.MES = Mes
        factura.FECHA = New DateTime(2026, 1, 15)
        factura.NIT = "900123456"
        factura.BODEGA = Bodega
        ' 2 units at 1200 plus 10 units at 300 gives 2400 + 3000 = 5400.
        factura.VALOR = 2 * 1200D + 10 * 300D
        factura.IVA = 0D
        factura.ANULADO = 0
        factura.Save()
        Console.WriteLine("Saved invoice " & NumeroFactura)

        ' An invoice line: its ID is an identity, and Save brings it back into the row.
        Dim linea As New TBLDETALLESFACTURAS()
        linea.AddNew()
        linea.NUMERO = NumeroFactura
        linea.REFERENCIA = Ref1
        linea.DESCRIPCION = "Tornillo 1/4"
        linea.CANTIDAD = 2D
        linea.VALOR = 1200D
        linea.Save()
        Console.WriteLine("Saved invoice line, identity ID = " & linea.ID)

        Dim movimientos As New TBLMOVIMIENTOS()
        ' Both rows sit in one entity and one Save writes them; Ref1 has purchases 40, so it
        ' passes the COMPRAS > 0 filter further down, while Ref2 with 0 does not.
        AgregarMovimiento(movimientos, Ref1, 100D, 40D, 2D)
        AgregarMovimiento(movimientos, Ref2, 50D, 0D, 10D)
        movimientos.Save()
        Console.WriteLine("Saved stock movements for month " & Mes & ", warehouse " & Bodega)

        ' A change to a loaded row goes through Save as well.
        productos = New TBLPRODUCTOS()
        ' The fresh object holds only Ref2's row; changing PRECIOVENTA1 leaves that row modified,
        ' so Save sends an update rather than an insert.
        productos.LoadByPrimaryKey(Ref2)
        productos.PRECIOVENTA1 = 320D
        productos.Save()
        Console.WriteLine("Changed PRECIOVENTA1 of " & Ref2 & " to 320")
        Console.WriteLine()

        ' --- Reading: LoadAll, RowCount, MoveNext ---------------------------------------------
        productos = New TBLPRODUCTOS()
        ' LoadAll reads every product in the table, so the count also covers rows that are not the
        ' example's.
        productos.LoadAll()
        Console.WriteLine("TBLPRODUCTOS.LoadAll: " & productos.RowCount & " rows")
        ' The Do body runs once before MoveNext is tested, so without this check it would read
        ' columns from an empty set.
        If productos.RowCount > 0 Then
            Do
                Console.WriteLine("  " & productos.REFERENCIA & " | " & productos.NOMBRE & " | " & productos.PRECIOVENTA1)
            Loop While productos.MoveNext()
        End If

        ' --- LoadByPrimaryKey -----------------------------------------------------------------
        factura = New TBLFACTURAS()
        ' The returned Boolean is taken as "a row was found"; otherwise nothing is printed.
        If factura.LoadByPrimaryKey(NumeroFactura) Then
            Console.WriteLine("TBLFACTURAS.LoadByPrimaryKey(" & NumeroFactura & "): NIT " & factura.NIT &
                              ", FECHA " & factura.FECHA.ToString("yyyy-MM-dd") & ", VALOR " & factura.VALOR)
        End If
        productos = New TBLPRODUCTOS()
        ' Prints the Boolean that LoadByPrimaryKey returns for a key no example row uses.
        Console.WriteLine("TBLPRODUCTOS.LoadByPrimaryKey(""NO-EXISTE""): " & productos.LoadByPrimaryKey("NO-EXISTE"))

        ' --- Where filter and Query.Load ------------------------------------------------------
        movimientos = New TBLMOVIMIENTOS()
        movimientos.Where.MES.Value = Mes
        movimientos.Where.BODEGA.Value = Bodega
        ' COMPRAS is read twice but is one cached parameter, so the value 0 and the GreaterThan
        ' operator form the single condition COMPRAS > 0.
        movimientos.Where.COMPRAS.Value = 0D
        movimientos.Where.COMPRAS.Operator = WhereParameter.Operand.GreaterThan
        ' Runs the query built from the three parameters above; RowCount then counts every
        ' matching row, other data for the same month and warehouse included.
        movimientos.Query.Load()
        Console.WriteLine("TBLMOVIMIENTOS where MES = " & Mes & " and BODEGA = " & Bodega & " and COMPRAS > 0: " & movimientos.RowCount & " rows")
        If movimientos.RowCount > 0 Then
            Do
                Console.WriteLine("  " & movimientos.REFERENCIA & " | SALDOINICIAL " & movimientos.SALDOINICIAL &
                                  " | COMPRAS " & movimientos.COMPRAS & " | VENTAS " & movimientos.VENTAS)
            Loop While movimientos.MoveNext()
        End If

        ' --- The project's own queries ---------------------------------------------------------
        Dim porReferencia As DataTable = New TBLPRODUCTOS().ListarProductosPorReferencia("EJ-")
        ' The project's queries hand back a plain DataTable, so rows are read by column name
        ' through DataRow instead of entity properties.
        Console.WriteLine("TBLPRODUCTOS.ListarProductosPorReferencia(""EJ-""): " & porReferencia.Rows.Count & " rows")
        For Each fila As DataRow In porReferencia.Rows
            Console.WriteLine("  " & CStr(fila("REFERENCIA")) & " | " & CStr(fila("NOMBRE")))
        Next

        Dim kardex As DataTable = New TBLMOVIMIENTOS().CargarKardexSaldos(Mes, Ref1)
        Console.WriteLine("TBLMOVIMIENTOS.CargarKardexSaldos(" & Mes & ", " & Ref1 & "): " & kardex.Rows.Count & " rows")
        For Each fila As DataRow In kardex.Rows
            Console.WriteLine("  " & CStr(fila("REFERENCIA")) & " | " & CStr(fila("NOMBRE")) & " | BODEGA " & CStr(fila("BODEGA")) &
                              " | SALDO " & CStr(fila("SALDO")) & " | PRECIOVENTA1 " & CStr(fila("PRECIOVENTA1")))
        Next
        Console.WriteLine("TBLMOVIMIENTOS.CargarKardexSaldosPorBodegaB(" & Mes & ", " & Ref2 & ", " & Bodega & "): " &
                          New TBLMOVIMIENTOS().CargarKardexSaldosPorBodegaB(Mes, Ref2, Bodega))

        ' IDENT_CURRENT of TBLFACTURASN: the invoice number is the caller's key, not an identity, so
        ' the table has none and the method gives 0.
        Console.WriteLine("TBLFACTURAS.UltimoFacturaInsertada(): " & New TBLFACTURAS().UltimoFacturaInsertada())
    End Sub

    ''' <summary>
    ''' Appends one row without saving it; the caller's Save writes it, and the key columns come
    ''' from the module constants so the cleanup finds the row again.
    ''' </summary>
    Private Sub AgregarMovimiento(ByVal movimientos As TBLMOVIMIENTOS, ByVal referencia As String,
                                  ByVal saldoInicial As Decimal, ByVal compras As Decimal, ByVal ventas As Decimal)
        movimientos.AddNew()
        movimientos.BODEGA = Bodega
        movimientos.MES = Mes
        movimientos.CCOSTOS = CCostos
        movimientos.REFERENCIA = referencia
        movimientos.SALDOINICIAL = saldoInicial
        movimientos.COMPRAS = compras
        movimientos.VENTAS = ventas
        ' The special entries and exits are set to 0 explicitly rather than left unset.
        movimientos.ENTRADASESPECIALES = 0D
        movimientos.SALIDASESPECIALES = 0D
    End Sub

    ' Deletes what an earlier run wrote, through the same classes (MarkAsDeleted, Save).
    Private Sub BorrarFilasDelEjemplo()
        ' Invoice lines are found by NUMERO with a Where filter, because their own key is an
        ' identity ID chosen by the earlier run.
        Dim lineas As New TBLDETALLESFACTURAS()
        lineas.Where.NUMERO.Value = NumeroFactura
        lineas.Query.Load()
        ' Lines are deleted before their invoice, and movements before their product: the reverse
        ' of the order in which Main writes them.
        BorrarCargadas(lineas)

        Dim factura As New TBLFACTURAS()
        If factura.LoadByPrimaryKey(NumeroFactura) Then BorrarCargadas(factura)

        For Each referencia As String In New String() {Ref1, Ref2}
            Dim movimiento As New TBLMOVIMIENTOS()
            If movimiento.LoadByPrimaryKey(Bodega, Mes, CCostos, referencia) Then BorrarCargadas(movimiento)
            Dim producto As New TBLPRODUCTOS()
            If producto.LoadByPrimaryKey(referencia) Then BorrarCargadas(producto)
        Next
    End Sub

    ''' <summary>
    ''' Takes the BusinessEntity base type, so one routine deletes loaded rows of any entity class.
    ''' </summary>
    Private Sub BorrarCargadas(ByVal entidad As BusinessEntity)
        ' On an empty load the Do body would still run MarkAsDeleted once, since it runs before
        ' MoveNext is tested.
        If entidad.RowCount = 0 Then Return
        Do
            ' Marks the current row; MoveNext advances until it returns False, so every loaded row
            ' is marked and the one Save below sends all the deletes.
            entidad.MarkAsDeleted()
        Loop While entidad.MoveNext()
        entidad.Save()
    End Sub

End Module
