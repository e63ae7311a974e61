-- CapaDatos database schema: the tables that the entity classes of src/ work over (QuerySource)
-- and that the project's own SQL names, and the five stored procedures each class calls.
-- Plain T-SQL; batches are separated by GO lines.

-- AccionesPreventivasCorrectivas (_AccionesPreventivasCorrectivas)
CREATE TABLE [AccionesPreventivasCorrectivas] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    [TipoAccion] varchar(4) NULL,
    [ProblemaReal] varchar(4000) NULL,
    [TipoCausa] varchar(4) NULL,
    [ExplicacionCausa] varchar(4000) NULL,
    [Correccion] varchar(4000) NULL,
    [AccionCorrectivaPreventiva] varchar(4000) NULL,
    [Empleado] varchar(20) NULL,
    [FechaEjecucion] datetime NULL,
    [Observacion] varchar(4000) NULL,
    [Eficaz] int NULL,
    CONSTRAINT [PK_AccionesPreventivasCorrectivas] PRIMARY KEY ([Consecutivo])
)
GO

-- CaracteristicasCable (_CaracteristicasCable)
CREATE TABLE [CaracteristicasCable] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    [Referencia] varchar(20) NULL,
    [Descripcion] varchar(4000) NULL,
    [Elemento] varchar(4000) NULL,
    [Caracteristica] varchar(4000) NULL,
    CONSTRAINT [PK_CaracteristicasCable] PRIMARY KEY ([Consecutivo])
)
GO

-- CaracteristicasPolicarbonato (_CaracteristicasPolicarbonato)
CREATE TABLE [CaracteristicasPolicarbonato] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    [Referencia] varchar(20) NULL,
    [Descripcion] varchar(4000) NULL,
    [Elemento] varchar(4000) NULL,
    [Caracteristica] varchar(4000) NULL,
    CONSTRAINT [PK_CaracteristicasPolicarbonato] PRIMARY KEY ([Consecutivo])
)
GO

-- cierrescaja (_cierrescaja)
CREATE TABLE [cierrescaja] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [terminal] char(4) NULL,
    [inicial] char(12) NULL,
    [fecha_inicial] datetime NULL,
    [final] char(12) NULL,
    [fecha_final] datetime NULL,
    [usuario] varchar(50) NULL,
    [vendedor] char(4) NULL,
    [valor_base] decimal(18,2) NULL,
    CONSTRAINT [PK_cierrescaja] PRIMARY KEY ([Id])
)
GO

-- CodigosOperaciones (_CodigosOperaciones)
CREATE TABLE [CodigosOperaciones] (
    [Codigo] varchar(3) NOT NULL,
    [Nombre] varchar(5000) NULL,
    CONSTRAINT [PK_CodigosOperaciones] PRIMARY KEY ([Codigo])
)
GO

-- compras1_2000 (_compras1_2000)
CREATE TABLE [compras1_2000] (
    [numero] char(12) NOT NULL,
    [espera] int NULL,
    [mes] char(6) NULL,
    [anulado] int NULL,
    [fecha] datetime NULL,
    [vencimiento] datetime NULL,
    [factura] char(12) NULL,
    [nit] char(20) NULL,
    [bodega] char(3) NULL,
    [valor] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [iva] decimal(18,2) NULL,
    [codigoretencion] char(2) NULL,
    [retefuente] decimal(18,2) NULL,
    [anticipoiva] decimal(18,2) NULL,
    [retencionica] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [RETENCIONIVA] decimal(18,2) NULL,
    [BASEIVA] decimal(18,2) NULL,
    [DOCUMENTO] char(12) NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] char(3) NULL,
    CONSTRAINT [PK_compras1_2000] PRIMARY KEY ([numero])
)
GO

-- compras2_2000 (_compras2_2000)
CREATE TABLE [compras2_2000] (
    [id] int IDENTITY(1,1) NOT NULL,
    [anulado] int NULL,
    [numero] char(12) NULL,
    [referencia] char(20) NULL,
    [descripcion] varchar(40) NULL,
    [valor] decimal(18,2) NULL,
    [cantidad] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [tarifaiva] decimal(18,2) NULL,
    [numeropedido] varchar(12) NULL,
    [numeroentrada] varchar(12) NULL,
    [ccostos] varchar(20) NULL,
    [UNIDADMEDIDA] char(15) NULL,
    [ENSAMBLADO] int NULL,
    CONSTRAINT [PK_compras2_2000] PRIMARY KEY ([id])
)
GO

-- ConfigPlanCredito (_ConfigPlanCredito)
CREATE TABLE [ConfigPlanCredito] (
    [Codigo] varchar(2) NOT NULL,
    [Nombre] varchar(255) NULL,
    [Interes] decimal(18,2) NULL,
    [InteresMora] decimal(18,2) NULL,
    [CuentaBanco] char(20) NULL,
    [CuentaContable] char(20) NULL,
    [Vendedor] char(4) NULL,
    [Meses] decimal(18,2) NULL,
    CONSTRAINT [PK_ConfigPlanCredito] PRIMARY KEY ([Codigo])
)
GO

-- ConfigPlanSepare (_ConfigPlanSepare)
CREATE TABLE [ConfigPlanSepare] (
    [Id] int NOT NULL,
    [CuentaBanco] char(20) NULL,
    [CuentaContable] char(20) NULL,
    [Vendedor] char(4) NULL,
    CONSTRAINT [PK_ConfigPlanSepare] PRIMARY KEY ([Id])
)
GO

-- ContactoFotoCelda (_ContactoFotoCelda)
CREATE TABLE [ContactoFotoCelda] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    [Reviso] varchar(20) NULL,
    [Aprobo] varchar(20) NULL,
    [UnidadesTroqueladas] decimal(18,2) NULL,
    CONSTRAINT [PK_ContactoFotoCelda] PRIMARY KEY ([Consecutivo])
)
GO

-- control10 (_control10)
CREATE TABLE [control10] (
    [mes] char(2) NULL,
    [ano] char(4) NULL,
    [version] varchar(10) NULL,
    [anomescomienzo] char(6) NULL,
    [id] int IDENTITY(1,1) NOT NULL,
    CONSTRAINT [PK_control10] PRIMARY KEY ([id])
)
GO

-- ControlDiarioOperarios (_ControlDiarioOperarios)
CREATE TABLE [ControlDiarioOperarios] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    CONSTRAINT [PK_ControlDiarioOperarios] PRIMARY KEY ([Consecutivo])
)
GO

-- ControlProcesoInyeccion (_ControlProcesoInyeccion)
CREATE TABLE [ControlProcesoInyeccion] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [FechaInicio] datetime NULL,
    [FechaFinal] datetime NULL,
    [NumeroOrden] varchar(20) NULL,
    [NumeroLotePolicarbonato] varchar(20) NULL,
    [Unidades] decimal(18,2) NULL,
    [Tipo] varchar(20) NULL,
    [Operario] varchar(20) NULL,
    [Reviso] varchar(20) NULL,
    [Aprobo] varchar(20) NULL,
    [Observaciones] varchar(4000) NULL,
    CONSTRAINT [PK_ControlProcesoInyeccion] PRIMARY KEY ([Consecutivo])
)
GO

-- ControlTemperaturaInyectora (_ControlTemperaturaInyectora)
CREATE TABLE [ControlTemperaturaInyectora] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    [Tipo] varchar(20) NULL,
    [Reviso] varchar(20) NULL,
    [Aprobo] varchar(20) NULL,
    [Observaciones] varchar(4000) NULL,
    CONSTRAINT [PK_ControlTemperaturaInyectora] PRIMARY KEY ([Consecutivo])
)
GO

-- costo_mercancia_2000 (_costo_mercancia_2000)
CREATE TABLE [costo_mercancia_2000] (
    [id] char(32) NOT NULL,
    [bodega] char(3) NOT NULL,
    [ccostos] varchar(20) NULL,
    [mes] char(6) NULL,
    [referencia] char(20) NULL,
    [numero] char(12) NULL,
    [ensamblado] int NULL,
    [fecha] datetime NULL,
    [saldo_inicial] decimal(18,2) NULL,
    [costo_inicial] decimal(18,2) NULL,
    [saldo_acumulado] decimal(18,2) NULL,
    [cantidad] decimal(18,2) NULL,
    [valor] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [costo_mercancia] decimal(18,2) NULL,
    [ultimo_costo] decimal(18,2) NULL,
    [orden] int NOT NULL,
    [anulado] int NULL,
    [costo_inicial_ajustado] decimal(18,2) NULL,
    [costo_mercancia_ajustado] decimal(18,2) NULL,
    [ultimo_costo_ajustado] decimal(18,2) NULL,
    CONSTRAINT [PK_costo_mercancia_2000] PRIMARY KEY ([id], [bodega], [orden])
)
GO

-- cotiza1_2000 (_cotiza1_2000)
CREATE TABLE [cotiza1_2000] (
    [numero] char(12) NOT NULL,
    [mes] char(6) NULL,
    [anulado] int NULL,
    [fecha] datetime NULL,
    [nit] char(20) NULL,
    [vendedor] char(4) NULL,
    [valor] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [iva] decimal(18,2) NULL,
    [vencimiento] datetime NULL,
    [bodega] char(3) NULL,
    [espera] int NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [OBSERVACIONES] char(80) NULL,
    [SITIOENT] char(30) NULL,
    [FORMAPAG] char(30) NULL,
    [TIEMPOENT] char(40) NULL,
    [GARANTIA] decimal(18,2) NULL,
    [PERDIDAS] char(40) NULL,
    [OTROS] char(78) NULL,
    [OBSERVACIONESA] char(78) NULL,
    [OBSERVACIONESB] char(78) NULL,
    [OBSERVACIONC] char(78) NULL,
    [ZONA] char(3) NULL,
    CONSTRAINT [PK_cotiza1_2000] PRIMARY KEY ([numero])
)
GO

-- cotiza2_2000 (_cotiza2_2000)
CREATE TABLE [cotiza2_2000] (
    [id] int IDENTITY(1,1) NOT NULL,
    [numero] char(12) NULL,
    [referencia] char(20) NULL,
    [descripcion] varchar(40) NULL,
    [valor] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [cantidad] decimal(18,2) NULL,
    [tarifaiva] decimal(18,2) NULL,
    [ensamblado] int NULL,
    [anulado] int NULL,
    [ccostos] varchar(20) NULL,
    [POTKVA] decimal(18,2) NULL,
    [VOLTPR] char(15) NULL,
    [VOLTSEC] char(15) NULL,
    [FASES] decimal(18,2) NULL,
    [HZ] decimal(18,2) NULL,
    [TIPO] char(40) NULL,
    [UNIDADMEDIDA] char(15) NULL,
    CONSTRAINT [PK_cotiza2_2000] PRIMARY KEY ([id])
)
GO

-- CotizacionesClientes (_CotizacionesClientes)
CREATE TABLE [CotizacionesClientes] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    [Cliente] varchar(20) NULL,
    [Aprobo] varchar(20) NULL,
    CONSTRAINT [PK_CotizacionesClientes] PRIMARY KEY ([Consecutivo])
)
GO

-- CuotasPlanSepare (_CuotasPlanSepare)
CREATE TABLE [CuotasPlanSepare] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Numero] varchar(20) NULL,
    CONSTRAINT [PK_CuotasPlanSepare] PRIMARY KEY ([Id])
)
GO

-- DetallesContactoFotoCelda (_DetallesContactoFotoCelda)
CREATE TABLE [DetallesContactoFotoCelda] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Consecutivo] int NULL,
    [Fecha] datetime NULL,
    [NumeroLote] varchar(20) NULL,
    [Nombre] varchar(20) NULL,
    [Hora] datetime NULL,
    [A] decimal(18,2) NULL,
    [B] decimal(18,2) NULL,
    [C] decimal(18,2) NULL,
    CONSTRAINT [PK_DetallesContactoFotoCelda] PRIMARY KEY ([Id])
)
GO

-- DetallesControlProcesoInyeccion (_DetallesControlProcesoInyeccion)
CREATE TABLE [DetallesControlProcesoInyeccion] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Consecutivo] int NULL,
    [Fecha] datetime NULL,
    [Hora] datetime NULL,
    [M1] varchar(20) NULL,
    [M2] varchar(20) NULL,
    [M3] varchar(20) NULL,
    [M4] varchar(20) NULL,
    [M5] varchar(20) NULL,
    [MD1] varchar(20) NULL,
    [MD2] varchar(20) NULL,
    [MD3] varchar(20) NULL,
    [MD4] varchar(20) NULL,
    [MD5] varchar(20) NULL,
    [T1] varchar(20) NULL,
    [T2] varchar(20) NULL,
    [T3] varchar(20) NULL,
    [T4] varchar(20) NULL,
    [T5] varchar(20) NULL,
    [Firma] varchar(20) NULL,
    CONSTRAINT [PK_DetallesControlProcesoInyeccion] PRIMARY KEY ([Id])
)
GO

-- DetallesControlTemperaturaInyectora (_DetallesControlTemperaturaInyectora)
CREATE TABLE [DetallesControlTemperaturaInyectora] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Consecutivo] int NULL,
    [Fecha] datetime NULL,
    [Hora] datetime NULL,
    [Termocupla1] varchar(20) NULL,
    [Termocupla2] varchar(20) NULL,
    [Termocupla3] varchar(20) NULL,
    [Termocupla4] varchar(20) NULL,
    [Termocupla5] varchar(20) NULL,
    [Firma] varchar(20) NULL,
    CONSTRAINT [PK_DetallesControlTemperaturaInyectora] PRIMARY KEY ([Id])
)
GO

-- DetallesCotizacionesClientes (_DetallesCotizacionesClientes)
CREATE TABLE [DetallesCotizacionesClientes] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Consecutivo] int NULL,
    [Referencia] varchar(20) NULL,
    [Descripcion] varchar(4000) NULL,
    [Semestre1] decimal(18,2) NULL,
    [Semestre2] decimal(18,2) NULL,
    CONSTRAINT [PK_DetallesCotizacionesClientes] PRIMARY KEY ([Id])
)
GO

-- DetallesEncuestaSatisfaccionClientes (_DetallesEncuestaSatisfaccionClientes)
CREATE TABLE [DetallesEncuestaSatisfaccionClientes] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Consecutivo] int NULL,
    CONSTRAINT [PK_DetallesEncuestaSatisfaccionClientes] PRIMARY KEY ([Id])
)
GO

-- DetallesEntradasAjustes (_DetallesEntradasAjustes)
CREATE TABLE [DetallesEntradasAjustes] (
    [NUMERO] varchar(20) NULL,
    [ID] int IDENTITY(1,1) NOT NULL,
    [ANULADO] int NULL,
    [REFERENCIA] char(20) NULL,
    [DESCRIPCION] varchar(40) NULL,
    [SALDO] decimal(18,2) NULL,
    [CANTIDAD] decimal(18,2) NULL,
    [CCOSTOS] varchar(20) NULL,
    [VALOR] decimal(18,2) NULL,
    [TARIFAIVA] decimal(18,2) NULL,
    [SERIE] char(10) NULL,
    [ROLLO] int NULL,
    [OBSERVACION] char(78) NULL,
    [FACTURA] char(12) NULL,
    [ENSAMBLADO] int NULL,
    [DESCUENTO] decimal(18,2) NULL,
    CONSTRAINT [PK_DetallesEntradasAjustes] PRIMARY KEY ([ID])
)
GO

-- DetallesFormatoAuditoriasDocumentacionSgc (_DetallesFormatoAuditoriasDocumentacionSgc)
CREATE TABLE [DetallesFormatoAuditoriasDocumentacionSgc] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Consecutivo] int NULL,
    [CodigoDocumento] varchar(4000) NULL,
    [TipoDocumento] varchar(4000) NULL,
    [CambiosVersionVigenteIdentificados] varchar(4000) NULL,
    [DiligenciaTodosSusCampos] varchar(4000) NULL,
    [GeneraCantidadRegistrosRequeridos] varchar(4000) NULL,
    [AlmacenaManeraAdecuada] varchar(4000) NULL,
    [LegibleFacilIdentificable] varchar(4000) NULL,
    [VersionActualLugarUso] varchar(4000) NULL,
    [AprobadoRevisado] varchar(4000) NULL,
    [Observaciones] varchar(4000) NULL,
    CONSTRAINT [PK_DetallesFormatoAuditoriasDocumentacionSgc] PRIMARY KEY ([Id])
)
GO

-- DetallesOrdenesCompras (_DetallesOrdenesCompras)
CREATE TABLE [DetallesOrdenesCompras] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Consecutivo] int NULL,
    [Temperatura] decimal(18,2) NULL,
    [BaseFotoCelda] varchar(4000) NULL,
    [X] int NULL,
    [Cantidad] decimal(18,2) NULL,
    [Total] decimal(18,2) NULL,
    [Observacion] varchar(4000) NULL,
    CONSTRAINT [PK_DetallesOrdenesCompras] PRIMARY KEY ([Id])
)
GO

-- DetallesOrdenProduccionInyeccion (_DetallesOrdenProduccionInyeccion)
CREATE TABLE [DetallesOrdenProduccionInyeccion] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Consecutivo] int NULL,
    [Fecha] datetime NULL,
    [Cantidad] decimal(18,2) NULL,
    [Cedula] varchar(20) NULL,
    CONSTRAINT [PK_DetallesOrdenProduccionInyeccion] PRIMARY KEY ([Id])
)
GO

-- DetallesPeticionesQuejasReclamos (_DetallesPeticionesQuejasReclamos)
CREATE TABLE [DetallesPeticionesQuejasReclamos] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Consecutivo] int NULL,
    [FuentePQR] varchar(400) NULL,
    [Cargo] varchar(4000) NULL,
    [Nombre] varchar(4000) NULL,
    CONSTRAINT [PK_DetallesPeticionesQuejasReclamos] PRIMARY KEY ([Id])
)
GO

-- DetallesPlanCredito (_DetallesPlanCredito)
CREATE TABLE [DetallesPlanCredito] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Numero] varchar(20) NULL,
    [NumeroCuota] int NULL,
    [Valor] decimal(18,2) NULL,
    [Fecha] datetime NULL,
    [SaldoAnterior] decimal(18,2) NULL,
    [ValorPagado] decimal(18,2) NULL,
    [Interes] decimal(18,2) NULL,
    [Anticipo] decimal(18,2) NULL,
    [ReciboCaja] varchar(20) NULL,
    CONSTRAINT [PK_DetallesPlanCredito] PRIMARY KEY ([Id])
)
GO

-- DetallesPlanillaControlFotoCelda (_DetallesPlanillaControlFotoCelda)
CREATE TABLE [DetallesPlanillaControlFotoCelda] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Consecutivo] int NULL,
    [Empresa] varchar(20) NULL,
    [NumeroOrden] varchar(4000) NULL,
    [QuienRecibe] varchar(4000) NULL,
    [Estado] varchar(4000) NULL,
    [Fecha] datetime NULL,
    [NumeroCajas] decimal(18,2) NULL,
    [Firma] varchar(4000) NULL,
    CONSTRAINT [PK_DetallesPlanillaControlFotoCelda] PRIMARY KEY ([Id])
)
GO

-- DetallesPlanSepare (_DetallesPlanSepare)
CREATE TABLE [DetallesPlanSepare] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Numero] varchar(20) NULL,
    CONSTRAINT [PK_DetallesPlanSepare] PRIMARY KEY ([Id])
)
GO

-- DetallesRegistroProductoNoConforme (_DetallesRegistroProductoNoConforme)
CREATE TABLE [DetallesRegistroProductoNoConforme] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Consecutivo] int NULL,
    [Fecha] datetime NULL,
    [Persona] varchar(20) NULL,
    [Proceso] varchar(255) NULL,
    [Descripcion] varchar(4000) NULL,
    [Cantidad] decimal(18,2) NULL,
    [Disposicion] varchar(4000) NULL,
    [Observaciones] varchar(4000) NULL,
    CONSTRAINT [PK_DetallesRegistroProductoNoConforme] PRIMARY KEY ([Id])
)
GO

-- DetallesSalidasAjustes (_DetallesSalidasAjustes)
CREATE TABLE [DetallesSalidasAjustes] (
    [NUMERO] int NULL,
    [ANULADO] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL,
    [CCOSTOS] char(20) NULL,
    [REFERENCIA] char(20) NULL,
    [DESCRIPCION] varchar(40) NULL,
    [CANTIDAD] decimal(18,2) NULL,
    [VALOR] decimal(18,2) NULL,
    [TARIFAIVA] decimal(18,2) NULL,
    [UNIDADMEDIDA] char(15) NULL,
    [PENDIENTE] decimal(18,2) NULL,
    [SALDOACTUAL] decimal(18,2) NULL,
    [ENSAMBLADO] int NULL,
    [DESCUENTO] decimal(18,2) NULL,
    [CENTROCOSTOS] char(10) NULL,
    CONSTRAINT [PK_DetallesSalidasAjustes] PRIMARY KEY ([ID])
)
GO

-- DetallesTabulacionEvaluacionProveedores (_DetallesTabulacionEvaluacionProveedores)
CREATE TABLE [DetallesTabulacionEvaluacionProveedores] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Consecutivo] int NULL,
    [Nit] varchar(20) NULL,
    [Empresa] varchar(4000) NULL,
    [FechaUltimaEvaluacion] datetime NULL,
    [Porcentaje] decimal(18,2) NULL,
    [Observaciones] varchar(4000) NULL,
    CONSTRAINT [PK_DetallesTabulacionEvaluacionProveedores] PRIMARY KEY ([Id])
)
GO

-- DetallesVerificacionConductorEstañado (_DetallesVerificacionConductorEstañado)
CREATE TABLE [DetallesVerificacionConductorEstañado] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Consecutivo] int NULL,
    [Fecha] datetime NULL,
    [Hora] datetime NULL,
    [Punta1L] varchar(20) NULL,
    [Punta2L] varchar(20) NULL,
    [Punta1D] varchar(20) NULL,
    [Punta2D] varchar(20) NULL,
    [Responsable] varchar(20) NULL,
    CONSTRAINT [PK_DetallesVerificacionConductorEstañado] PRIMARY KEY ([Id])
)
GO

-- dev_comp1_2000 (_dev_comp1_2000)
CREATE TABLE [dev_comp1_2000] (
    [numero] char(12) NOT NULL,
    [mes] char(6) NULL,
    [espera] int NULL,
    [anulado] int NULL,
    [fecha] datetime NULL,
    [nit] char(20) NULL,
    [factura] char(12) NULL,
    [bodega] char(3) NULL,
    [valor] decimal(18,2) NULL,
    [iva] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [retefuente] decimal(18,2) NULL,
    [codigoretencion] char(2) NULL,
    [compra] varchar(12) NULL,
    [retencionica] decimal(18,2) NULL,
    [anticipoiva] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [RETENCIONIVA] decimal(18,2) NULL,
    [BASEIVA] decimal(18,2) NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] char(3) NULL,
    CONSTRAINT [PK_dev_comp1_2000] PRIMARY KEY ([numero])
)
GO

-- dev_comp2_2000 (_dev_comp2_2000)
CREATE TABLE [dev_comp2_2000] (
    [id] int IDENTITY(1,1) NOT NULL,
    [anulado] int NULL,
    [numero] char(12) NULL,
    [referencia] char(20) NULL,
    [descripcion] varchar(40) NULL,
    [valor] decimal(18,2) NULL,
    [cantidad] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [tarifaiva] decimal(18,2) NULL,
    [numeropedido] varchar(12) NULL,
    [numeroentrada] varchar(12) NULL,
    [ccostos] varchar(20) NULL,
    [UNIDADMEDIDA] char(15) NULL,
    [ENSAMBLADO] int NULL,
    CONSTRAINT [PK_dev_comp2_2000] PRIMARY KEY ([id])
)
GO

-- dev_fac1_2000 (_dev_fac1_2000)
CREATE TABLE [dev_fac1_2000] (
    [numero] char(12) NOT NULL,
    [mes] char(6) NULL,
    [anulado] int NULL,
    [fecha] datetime NULL,
    [nit] char(20) NULL,
    [vendedor] char(4) NULL,
    [factura] char(12) NULL,
    [valor] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [codigoretencion] char(3) NULL,
    [retefuente] decimal(18,2) NULL,
    [iva] decimal(18,2) NULL,
    [bodega] char(3) NULL,
    [espera] int NULL,
    [anticipoiva] decimal(18,2) NULL,
    [retencionica] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] char(3) NULL,
    [nocartera] int NULL,
    CONSTRAINT [PK_dev_fac1_2000] PRIMARY KEY ([numero])
)
GO

-- dev_fac2_2000 (_dev_fac2_2000)
CREATE TABLE [dev_fac2_2000] (
    [id] int IDENTITY(1,1) NOT NULL,
    [numero] char(12) NULL,
    [referencia] char(20) NULL,
    [descripcion] varchar(40) NULL,
    [valor] decimal(18,2) NULL,
    [cantidad] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [tarifaiva] decimal(18,2) NULL,
    [ensamblado] int NULL,
    [anulado] int NULL,
    [numeroremision] varchar(12) NULL,
    [numeropedido] varchar(12) NULL,
    [ccostos] char(20) NULL,
    [UNIDADMEDIDA] char(15) NULL,
    CONSTRAINT [PK_dev_fac2_2000] PRIMARY KEY ([id])
)
GO

-- egresos1_2000 (_egresos1_2000)
CREATE TABLE [egresos1_2000] (
    [numero] char(12) NOT NULL,
    [mes] char(6) NULL,
    [anulado] int NULL,
    [espera] int NULL,
    [fecha] datetime NULL,
    [fechacobro] datetime NULL,
    [nit] char(20) NULL,
    [opciones] int NULL,
    [valor] decimal(18,2) NULL,
    [cheque] varchar(8) NULL,
    [formapago] int NULL,
    [banco] char(2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [PERIODO] char(3) NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ELABORO] char(20) NULL,
    [AUTORIZO] char(20) NULL,
    [REVISO] char(20) NULL,
    [ZONA] char(3) NULL,
    [DOCUMENTO] char(12) NULL,
    CONSTRAINT [PK_egresos1_2000] PRIMARY KEY ([numero])
)
GO

-- egresos2_2000 (_egresos2_2000)
CREATE TABLE [egresos2_2000] (
    [numero] char(12) NULL,
    [anulado] int NULL,
    [nit] char(20) NULL,
    [factura] varchar(12) NULL,
    [descripcion] varchar(40) NULL,
    [valor] decimal(18,2) NULL,
    [cuentacontable] varchar(20) NULL,
    [naturaleza] int NULL,
    [id] int IDENTITY(1,1) NOT NULL,
    [ordenpago] varchar(12) NULL,
    [CCOSTOS] char(20) NULL,
    [CANTIDAD] decimal(18,2) NULL,
    CONSTRAINT [PK_egresos2_2000] PRIMARY KEY ([id])
)
GO

-- Empleados (_Empleados)
CREATE TABLE [Empleados] (
    [Cedula] varchar(20) NOT NULL,
    [Nombre] varchar(30) NULL,
    [FechaIngreso] datetime NULL,
    [Email] varchar(20) NULL,
    [Direccion] varchar(30) NULL,
    [Telefonos] varchar(16) NULL,
    [Celular] varchar(12) NULL,
    [Cargo] varchar(40) NULL,
    [FechaNacimiento] datetime NULL,
    [Sexo] varchar(1) NULL,
    CONSTRAINT [PK_Empleados] PRIMARY KEY ([Cedula])
)
GO

-- empresas (_empresas)
CREATE TABLE [empresas] (
    [CODIGO_EMP] char(2) NOT NULL,
    [nombre] char(60) NULL,
    [nit] char(20) NULL,
    [direccion] char(60) NULL,
    [empresapyg] char(40) NULL,
    [grancontribuyente] int NULL,
    [retieneica] int NULL,
    [autoretenedor] int NULL,
    [actualizacion_pyg] decimal(18,2) NULL,
    [actualizar_pos] int NULL,
    [tempario_default] char(20) NULL,
    [dsn] char(30) NULL,
    [ubicacion] decimal(18,2) NULL,
    [pais] decimal(18,2) NULL,
    [motor] decimal(18,2) NULL,
    [proveedor] char(15) NULL,
    [seguridadintegrada] char(15) NULL,
    [seguridadpersistente] char(15) NULL,
    [loginbd] char(15) NULL,
    [passwordbd] char(15) NULL,
    [despachos] int NULL,
    [actualizacioncostomercancia] int NULL,
    [actividadEconomica] char(4) NULL,
    [cod_departamento] char(5) NULL,
    [email] varchar(40) NULL,
    [wspedidosclientes] int NULL,
    [wsordenescompras] int NULL,
    [PBVCompras] int NULL,
    [carteraclientesfacturacion] int NULL,
    [enviarfacturacioncartera] int NULL,
    CONSTRAINT [PK_empresas] PRIMARY KEY ([CODIGO_EMP])
)
GO

-- EncuestaSatisfaccionClientes (_EncuestaSatisfaccionClientes)
CREATE TABLE [EncuestaSatisfaccionClientes] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    CONSTRAINT [PK_EncuestaSatisfaccionClientes] PRIMARY KEY ([Consecutivo])
)
GO

-- ensamble1 (_ensamble1)
CREATE TABLE [ensamble1] (
    [numero] char(12) NOT NULL,
    [referencia] char(20) NULL,
    [anulado] int NULL,
    [descripcion] varchar(40) NULL,
    [FECHACREACION] datetime NULL,
    [TRASLADO_PYG] int NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [valor] decimal(18,2) NULL,
    [CodigoConsecutivo] varchar(12) NULL,
    CONSTRAINT [PK_ensamble1] PRIMARY KEY ([numero])
)
GO

-- ensamble2 (_ensamble2)
CREATE TABLE [ensamble2] (
    [id] int IDENTITY(1,1) NOT NULL,
    [anulado] int NULL,
    [numero] char(12) NULL,
    [referencia] char(20) NULL,
    [descripcion] varchar(40) NULL,
    [proveedor] varchar(20) NULL,
    [cantidad] decimal(18,2) NULL,
    [color] varchar(3) NULL,
    [observacion] varchar(4000) NULL,
    [DESCUENTO] decimal(18,2) NULL,
    [PRECIOVENTA] decimal(18,2) NULL,
    [CCOSTOS] char(20) NULL,
    [orden] int NULL,
    CONSTRAINT [PK_ensamble2] PRIMARY KEY ([id])
)
GO

-- EntradasAjustes_Encabezado (_EntradasAjustes_Encabezado)
CREATE TABLE [EntradasAjustes_Encabezado] (
    [NUMERO] varchar(20) NOT NULL,
    [MES] varchar(6) NULL,
    [ANULADO] int NULL,
    [FECHA] datetime NULL,
    [ESPERA] int NULL,
    [OBSERVACIONES] varchar(80) NULL,
    [BODEGA] char(3) NULL,
    [CUENTADEBITO] varchar(20) NULL,
    [CUENTACREDITO] varchar(20) NULL,
    [VALOR] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] varchar(50) NULL,
    [TRASLADO_PYG] int NULL,
    [CODIGOPROD] char(10) NULL,
    [PLANPROD] char(10) NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] char(3) NULL,
    CONSTRAINT [PK_EntradasAjustes_Encabezado] PRIMARY KEY ([NUMERO])
)
GO

-- entradasmercancia_detalles (_entradasmercancia_detalles)
CREATE TABLE [entradasmercancia_detalles] (
    [id] int IDENTITY(1,1) NOT NULL,
    [numero] char(12) NULL,
    [referencia] char(20) NULL,
    [descripcion] varchar(40) NULL,
    [valor] decimal(18,2) NULL,
    [cantidad] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [tarifaiva] decimal(18,2) NULL,
    [anulado] int NULL,
    [numeropedido] char(12) NULL,
    [numeroentrada] char(12) NULL,
    [ccostos] varchar(20) NULL,
    [UNIDADMEDIDA] char(15) NULL,
    [ENSAMBLADO] int NULL,
    [SERIE] varchar(50) NULL,
    [ROLLO] int NULL,
    CONSTRAINT [PK_entradasmercancia_detalles] PRIMARY KEY ([id])
)
GO

-- entradasmercancia_encabezado (_entradasmercancia_encabezado)
CREATE TABLE [entradasmercancia_encabezado] (
    [numero] char(12) NOT NULL,
    [espera] int NULL,
    [mes] char(6) NULL,
    [anulado] int NULL,
    [fecha] datetime NULL,
    [vencimiento] datetime NULL,
    [factura] char(12) NULL,
    [nit] char(20) NULL,
    [bodega] char(3) NULL,
    [valor] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [iva] decimal(18,2) NULL,
    [codigoretencion] char(2) NULL,
    [retefuente] decimal(18,2) NULL,
    [anticipoiva] decimal(18,2) NULL,
    [retencionica] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [RETENCIONIVA] decimal(18,2) NULL,
    [BASEIVA] decimal(18,2) NULL,
    [DOCUMENTO] char(12) NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] char(3) NULL,
    CONSTRAINT [PK_entradasmercancia_encabezado] PRIMARY KEY ([numero])
)
GO

-- formaspago_2000 (_formaspago_2000)
CREATE TABLE [formaspago_2000] (
    [id] int IDENTITY(1,1) NOT NULL,
    [numero] char(12) NULL,
    [tipo] char(1) NULL,
    [mes] char(6) NULL,
    [fechahora] datetime NULL,
    [formapago] char(2) NULL,
    [cheque] varchar(8) NULL,
    [entidad] varchar(20) NULL,
    [fechacobro] datetime NULL,
    [origen] int NULL,
    [valor] decimal(18,2) NULL,
    [devuelta] decimal(18,2) NULL,
    [anulado] int NULL,
    [consignacion] varchar(12) NULL,
    [saldo_inicial] int NULL,
    [terminal] varchar(4) NULL,
    [espera] int NULL,
    [ZONA] char(3) NULL,
    [FECHACREACION] datetime NULL,
    CONSTRAINT [PK_formaspago_2000] PRIMARY KEY ([id])
)
GO

-- FormatoAuditoriasDocumentacionSgc (_FormatoAuditoriasDocumentacionSgc)
CREATE TABLE [FormatoAuditoriasDocumentacionSgc] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    [Area] varchar(4000) NULL,
    CONSTRAINT [PK_FormatoAuditoriasDocumentacionSgc] PRIMARY KEY ([Consecutivo])
)
GO

-- gastos1_2000 (_gastos1_2000)
CREATE TABLE [gastos1_2000] (
    [numero] char(12) NOT NULL,
    [mes] char(6) NULL,
    [anulado] int NULL,
    [fecha] datetime NULL,
    [nit] char(20) NULL,
    [vencimiento] datetime NULL,
    [factura] varchar(12) NULL,
    [cuentacontable] varchar(20) NULL,
    [valor] decimal(18,2) NULL,
    [espera] int NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] char(3) NULL,
    [DOCUMENTO] char(12) NULL,
    CONSTRAINT [PK_gastos1_2000] PRIMARY KEY ([numero])
)
GO

-- gastos2_2000 (_gastos2_2000)
CREATE TABLE [gastos2_2000] (
    [id] int IDENTITY(1,1) NOT NULL,
    [numero] char(12) NULL,
    [anulado] int NULL,
    [cuentacontable] varchar(20) NULL,
    [descripcion] varchar(40) NULL,
    [valor] decimal(18,2) NULL,
    [naturaleza] int NULL,
    [ccostos] varchar(20) NULL,
    [NIT] char(20) NULL,
    CONSTRAINT [PK_gastos2_2000] PRIMARY KEY ([id])
)
GO

-- INI (_INI)
CREATE TABLE [INI] (
    [Nit] varchar(20) NOT NULL,
    [Valor] int NULL,
    CONSTRAINT [PK_INI] PRIMARY KEY ([Nit])
)
GO

-- Liquidacionconfeccionesprodt_detalles (_Liquidacionconfeccionesprodt_detalles)
CREATE TABLE [Liquidacionconfeccionesprodt_detalles] (
    [numero] char(12) NULL,
    [id] int IDENTITY(1,1) NOT NULL,
    [asignacion] varchar(3) NULL,
    [referencia] varchar(50) NULL,
    [descripcion] varchar(1000) NULL,
    [cantidad] decimal(18,2) NULL,
    [UNIDADMEDIDA] char(15) NULL,
    [cantidadentregada] decimal(18,2) NULL,
    [valor] decimal(18,2) NULL,
    [subtotal] decimal(18,2) NULL,
    [costotalproceso] decimal(18,2) NULL,
    [anulado] int NULL,
    [ccostos] char(20) NULL,
    [observaciones] varchar(4000) NULL,
    CONSTRAINT [PK_Liquidacionconfeccionesprodt_detalles] PRIMARY KEY ([id])
)
GO

-- Liquidacionconfeccionesprodt_encabezado (_Liquidacionconfeccionesprodt_encabezado)
CREATE TABLE [Liquidacionconfeccionesprodt_encabezado] (
    [numero] char(12) NOT NULL,
    [tipoorden] varchar(3) NULL,
    [nit] char(20) NULL,
    [mes] char(6) NULL,
    [FECHACREACION] datetime NULL,
    [fecha] datetime NULL,
    [fechaentrega] datetime NULL,
    [referencia] varchar(20) NULL,
    [BODEGALIQUIDAR] char(3) NULL,
    [BODEGA] char(3) NULL,
    [anulado] int NULL,
    [espera] int NULL,
    [valor] decimal(18,2) NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [OBSERVACIONES] varchar(4000) NULL,
    [SITIOENT] char(30) NULL,
    [ZONA] char(3) NULL,
    [totalprendasconfeccionar] decimal(18,2) NULL,
    [campana] varchar(4000) NULL,
    [ordencompra] varchar(4000) NULL,
    [ordencomproducciontextil] varchar(4000) NULL,
    CONSTRAINT [PK_Liquidacionconfeccionesprodt_encabezado] PRIMARY KEY ([numero])
)
GO

-- Liquidacionordenesprodt1_2000 (_Liquidacionordenesprodt1_2000)
CREATE TABLE [Liquidacionordenesprodt1_2000] (
    [numero] char(12) NOT NULL,
    [tipoorden] varchar(3) NULL,
    [nit] char(20) NULL,
    [mes] char(6) NULL,
    [FECHACREACION] datetime NULL,
    [fecha] datetime NULL,
    [fechaentrega] datetime NULL,
    [referencia] varchar(20) NULL,
    [BODEGALIQUIDAR] char(3) NULL,
    [BODEGA] char(3) NULL,
    [anulado] int NULL,
    [espera] int NULL,
    [valor] decimal(18,2) NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [OBSERVACIONES] varchar(4000) NULL,
    [SITIOENT] char(30) NULL,
    [ZONA] char(3) NULL,
    [consumoliquidar] decimal(18,2) NULL,
    [totalprendasconfeccionar] decimal(18,2) NULL,
    [totaltelaliquidada] decimal(18,2) NULL,
    [campana] varchar(4000) NULL,
    [ordencompra] varchar(4000) NULL,
    [ordencomproducciontextil] varchar(4000) NULL,
    [t1codigo] varchar(20) NULL,
    [t2codigo] varchar(20) NULL,
    [t3codigo] varchar(20) NULL,
    [t4codigo] varchar(20) NULL,
    [t5codigo] varchar(20) NULL,
    [t6codigo] varchar(20) NULL,
    [t1consumo] decimal(18,2) NULL,
    [t2consumo] decimal(18,2) NULL,
    [t3consumo] decimal(18,2) NULL,
    [t4consumo] decimal(18,2) NULL,
    [t5consumo] decimal(18,2) NULL,
    [t6consumo] decimal(18,2) NULL,
    CONSTRAINT [PK_Liquidacionordenesprodt1_2000] PRIMARY KEY ([numero])
)
GO

-- Liquidacionordenesprodt2_2000 (_Liquidacionordenesprodt2_2000)
CREATE TABLE [Liquidacionordenesprodt2_2000] (
    [numero] char(12) NULL,
    [id] int IDENTITY(1,1) NOT NULL,
    [asignacion] varchar(3) NULL,
    [referencia] varchar(50) NULL,
    [descripcion] varchar(1000) NULL,
    [cantidad] decimal(18,2) NULL,
    [UNIDADMEDIDA] char(15) NULL,
    [lote] varchar(20) NULL,
    [rollo] varchar(4000) NULL,
    [tela] varchar(4000) NULL,
    [consumo] decimal(18,2) NULL,
    [cantidadliquidar] decimal(18,2) NULL,
    [desperdicioproceso] decimal(18,2) NULL,
    [sobranterollo] decimal(18,2) NULL,
    [toleranciadesperdicio] decimal(18,2) NULL,
    [telafaltante] decimal(18,2) NULL,
    [consumosubtotal] decimal(18,2) NULL,
    [valor] decimal(18,2) NULL,
    [subtotal] decimal(18,2) NULL,
    [subtotaltela] decimal(18,2) NULL,
    [anulado] int NULL,
    [ccostos] char(20) NULL,
    [observaciones] varchar(4000) NULL,
    CONSTRAINT [PK_Liquidacionordenesprodt2_2000] PRIMARY KEY ([id])
)
GO

-- MovimientosContables (_MovimientosContables)
CREATE TABLE [MovimientosContables] (
    [id] int IDENTITY(1,1) NOT NULL,
    [numero] char(12) NULL,
    [anulado] int NULL,
    [cuentacontable] varchar(20) NULL,
    [descripcion] varchar(40) NULL,
    [debito] decimal(18,2) NULL,
    [credito] decimal(18,2) NULL,
    [naturaleza] int NULL,
    [ccostos] varchar(20) NULL,
    [NIT] char(20) NULL,
    CONSTRAINT [PK_MovimientosContables] PRIMARY KEY ([id])
)
GO

-- nc_cxc1_2000 (_nc_cxc1_2000)
CREATE TABLE [nc_cxc1_2000] (
    [numero] char(12) NOT NULL,
    [mes] char(6) NULL,
    [espera] int NULL,
    [anulado] int NULL,
    [fecha] datetime NULL,
    [nit] char(20) NULL,
    [cuentacontable] varchar(20) NULL,
    [valor] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] char(3) NULL,
    CONSTRAINT [PK_nc_cxc1_2000] PRIMARY KEY ([numero])
)
GO

-- nc_cxc2_2000 (_nc_cxc2_2000)
CREATE TABLE [nc_cxc2_2000] (
    [id] char(22) NOT NULL,
    [numero] char(12) NULL,
    [factura] varchar(50) NULL,
    [valor] decimal(18,2) NULL,
    [cuentacontable] varchar(20) NULL,
    [naturaleza] int NULL,
    [anulado] int NULL,
    [descripcion] varchar(40) NULL,
    [CCOSTOS] char(20) NULL,
    CONSTRAINT [PK_nc_cxc2_2000] PRIMARY KEY ([id])
)
GO

-- nc_cxp1_2000 (_nc_cxp1_2000)
CREATE TABLE [nc_cxp1_2000] (
    [numero] char(12) NOT NULL,
    [mes] char(6) NULL,
    [anulado] int NULL,
    [espera] int NULL,
    [fecha] datetime NULL,
    [nit] char(20) NULL,
    [valor] decimal(18,2) NULL,
    [cuentacontable] varchar(20) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    CONSTRAINT [PK_nc_cxp1_2000] PRIMARY KEY ([numero])
)
GO

-- nc_cxp2_2000 (_nc_cxp2_2000)
CREATE TABLE [nc_cxp2_2000] (
    [numero] char(12) NULL,
    [factura] varchar(12) NULL,
    [id] int IDENTITY(1,1) NOT NULL,
    [anulado] int NULL,
    [descripcion] varchar(40) NULL,
    [valor] decimal(18,2) NULL,
    [naturaleza] int NULL,
    [cuentacontable] varchar(20) NULL,
    [CCOSTOS] char(20) NULL,
    CONSTRAINT [PK_nc_cxp2_2000] PRIMARY KEY ([id])
)
GO

-- nd_cxc1_2000 (_nd_cxc1_2000)
CREATE TABLE [nd_cxc1_2000] (
    [numero] char(12) NOT NULL,
    [anulado] int NULL,
    [espera] int NULL,
    [nit] char(20) NULL,
    [fecha] datetime NULL,
    [cuentacontable] varchar(20) NULL,
    [mes] char(6) NULL,
    [valor] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] char(3) NULL,
    CONSTRAINT [PK_nd_cxc1_2000] PRIMARY KEY ([numero])
)
GO

-- nd_cxc2_2000 (_nd_cxc2_2000)
CREATE TABLE [nd_cxc2_2000] (
    [numero] char(12) NULL,
    [id] int IDENTITY(1,1) NOT NULL,
    [factura] varchar(12) NULL,
    [cuentacontable] varchar(20) NULL,
    [valor] decimal(18,2) NULL,
    [naturaleza] int NULL,
    [anulado] int NULL,
    [descripcion] varchar(40) NULL,
    [CCOSTOS] char(20) NULL,
    CONSTRAINT [PK_nd_cxc2_2000] PRIMARY KEY ([id])
)
GO

-- nd_cxp1_2000 (_nd_cxp1_2000)
CREATE TABLE [nd_cxp1_2000] (
    [numero] char(12) NOT NULL,
    [mes] char(6) NULL,
    [anulado] int NULL,
    [espera] int NULL,
    [fecha] datetime NULL,
    [nit] char(20) NULL,
    [valor] decimal(18,2) NULL,
    [cuentacontable] varchar(20) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    CONSTRAINT [PK_nd_cxp1_2000] PRIMARY KEY ([numero])
)
GO

-- nd_cxp2_2000 (_nd_cxp2_2000)
CREATE TABLE [nd_cxp2_2000] (
    [numero] char(12) NULL,
    [id] int IDENTITY(1,1) NOT NULL,
    [factura] varchar(12) NULL,
    [descripcion] varchar(40) NULL,
    [valor] decimal(18,2) NULL,
    [naturaleza] int NULL,
    [anulado] int NULL,
    [cuentacontable] varchar(20) NULL,
    [CCOSTOS] char(20) NULL,
    CONSTRAINT [PK_nd_cxp2_2000] PRIMARY KEY ([id])
)
GO

-- NotasInternas_Encabezado (_NotasInternas_Encabezado)
CREATE TABLE [NotasInternas_Encabezado] (
    [numero] char(12) NOT NULL,
    [mes] char(6) NULL,
    [anulado] int NULL,
    [fecha] datetime NULL,
    [vencimiento] datetime NULL,
    [factura] varchar(12) NULL,
    [comprobante] varchar(3) NULL,
    [cuentacontable] varchar(20) NULL,
    [valor] decimal(18,2) NULL,
    [espera] int NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] char(3) NULL,
    CONSTRAINT [PK_NotasInternas_Encabezado] PRIMARY KEY ([numero])
)
GO

-- OrdenesCompras (_OrdenesCompras)
CREATE TABLE [OrdenesCompras] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    [Cliente] varchar(20) NULL,
    [Reviso] varchar(20) NULL,
    [Aprobo] varchar(20) NULL,
    CONSTRAINT [PK_OrdenesCompras] PRIMARY KEY ([Consecutivo])
)
GO

-- ordenesconfeccion_detalles (_ordenesconfeccion_detalles)
CREATE TABLE [ordenesconfeccion_detalles] (
    [numero] char(12) NULL,
    [id] int IDENTITY(1,1) NOT NULL,
    [asignacion] varchar(3) NULL,
    [referencia] varchar(50) NULL,
    [descripcion] varchar(1000) NULL,
    [cantidad] decimal(18,2) NULL,
    [UNIDADMEDIDA] char(15) NULL,
    [lote] varchar(20) NULL,
    [rollo] varchar(4000) NULL,
    [consumo] decimal(18,2) NULL,
    [consumosubtotal] decimal(18,2) NULL,
    [valor] decimal(18,2) NULL,
    [subtotal] decimal(18,2) NULL,
    [anulado] int NULL,
    [ccostos] char(20) NULL,
    [ENSAMBLADO] int NULL,
    CONSTRAINT [PK_ordenesconfeccion_detalles] PRIMARY KEY ([id])
)
GO

-- ordenesconfeccion_encabezado (_ordenesconfeccion_encabezado)
CREATE TABLE [ordenesconfeccion_encabezado] (
    [numero] char(12) NOT NULL,
    [tipoorden] varchar(3) NULL,
    [nit] char(20) NULL,
    [proveedor] varchar(20) NULL,
    [mes] char(6) NULL,
    [FECHACREACION] datetime NULL,
    [fecha] datetime NULL,
    [fechaentrega] datetime NULL,
    [referencia] varchar(20) NULL,
    [BODEGA] char(3) NULL,
    [BODEGAINSUMOS] char(3) NULL,
    [anulado] int NULL,
    [espera] int NULL,
    [valor] decimal(18,2) NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [OBSERVACIONES] varchar(4000) NULL,
    [SITIOENT] char(30) NULL,
    [ZONA] char(3) NULL,
    [consumotela] decimal(18,2) NULL,
    [totalprendasconfeccionar] decimal(18,2) NULL,
    [campana] varchar(4000) NULL,
    [numeroliquidacion] varchar(4000) NULL,
    [ordencompra] varchar(4000) NULL,
    CONSTRAINT [PK_ordenesconfeccion_encabezado] PRIMARY KEY ([numero])
)
GO

-- ordenesprod1_2000 (_ordenesprod1_2000)
CREATE TABLE [ordenesprod1_2000] (
    [numero] char(12) NOT NULL,
    [mes] char(6) NULL,
    [fecha] datetime NULL,
    [anulado] int NULL,
    [espera] int NULL,
    [despacho] datetime NULL,
    [nit] char(20) NULL,
    [vendedor] char(4) NULL,
    [iva] decimal(18,2) NULL,
    [valor] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [DEPARTAMENTO] char(15) NULL,
    [OBSERVACIONES] char(80) NULL,
    [DOCUMENTO] char(12) NULL,
    [FORMAPAG] char(30) NULL,
    [SITIOENT] char(30) NULL,
    [TASACAMBIO] decimal(18,2) NULL,
    [OBSERVACIONDOS] char(78) NULL,
    [OBSERVACIONTRES] char(78) NULL,
    [OBSERVACIONCUAT] char(78) NULL,
    [OBSERVACIONE] char(78) NULL,
    [ZONA] char(3) NULL,
    [BODEGA] char(3) NULL,
    [TERMINADA] int NULL,
    [FACTURADA] int NULL,
    CONSTRAINT [PK_ordenesprod1_2000] PRIMARY KEY ([numero])
)
GO

-- ordenesprod2_2000 (_ordenesprod2_2000)
CREATE TABLE [ordenesprod2_2000] (
    [numero] char(12) NULL,
    [id] int IDENTITY(1,1) NOT NULL,
    [referencia] char(20) NULL,
    [descripcion] varchar(40) NULL,
    [valor] decimal(18,2) NULL,
    [cantidad] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [aumento] decimal(18,2) NULL,
    [anulado] int NULL,
    [tarifaiva] decimal(18,2) NULL,
    [ccostos] char(20) NULL,
    [UNIDADMEDIDA] char(15) NULL,
    [DOLARES] decimal(18,2) NULL,
    [ENSAMBLADO] int NULL,
    [factor] decimal(18,2) NULL,
    [area] decimal(18,2) NULL,
    [Figura] varchar(3) NULL,
    [base] decimal(18,2) NULL,
    [altura] decimal(18,2) NULL,
    [peso] decimal(18,2) NULL,
    [pesointerior] decimal(18,2) NULL,
    [propietario] char(20) NULL,
    [subtotal] decimal(18,2) NULL,
    [dext] decimal(18,2) NULL,
    [dint] decimal(18,2) NULL,
    [orden] int NULL,
    [pesounitario] decimal(18,2) NULL,
    [subtotalunitario] decimal(18,2) NULL,
    [padre] int NULL,
    [subtotalnuevo] decimal(18,2) NULL,
    CONSTRAINT [PK_ordenesprod2_2000] PRIMARY KEY ([id])
)
GO

-- ordenesprodt1_2000 (_ordenesprodt1_2000)
CREATE TABLE [ordenesprodt1_2000] (
    [numero] char(12) NOT NULL,
    [tipoorden] varchar(3) NULL,
    [nit] char(20) NULL,
    [mes] char(6) NULL,
    [FECHACREACION] datetime NULL,
    [fecha] datetime NULL,
    [fechaentrega] datetime NULL,
    [referencia] varchar(20) NULL,
    [BODEGA] char(3) NULL,
    [anulado] int NULL,
    [espera] int NULL,
    [valor] decimal(18,2) NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [OBSERVACIONES] varchar(4000) NULL,
    [SITIOENT] char(30) NULL,
    [ZONA] char(3) NULL,
    [consumotela] decimal(18,2) NULL,
    [metrosutilizados] decimal(18,2) NULL,
    [campana] varchar(4000) NULL,
    [ordencompra] varchar(4000) NULL,
    [t1codigo] varchar(20) NULL,
    [t1consumo] decimal(18,2) NULL,
    [t2codigo] varchar(20) NULL,
    [t2consumo] decimal(18,2) NULL,
    [t3codigo] varchar(20) NULL,
    [t3consumo] decimal(18,2) NULL,
    [t4codigo] varchar(20) NULL,
    [t4consumo] decimal(18,2) NULL,
    [t5codigo] varchar(20) NULL,
    [t5consumo] decimal(18,2) NULL,
    [t6codigo] varchar(20) NULL,
    [t6consumo] decimal(18,2) NULL,
    CONSTRAINT [PK_ordenesprodt1_2000] PRIMARY KEY ([numero])
)
GO

-- ordenesprodt2_2000 (_ordenesprodt2_2000)
CREATE TABLE [ordenesprodt2_2000] (
    [numero] char(12) NULL,
    [id] int IDENTITY(1,1) NOT NULL,
    [asignacion] varchar(3) NULL,
    [referencia] varchar(50) NULL,
    [descripcion] varchar(1000) NULL,
    [cantidad] decimal(18,2) NULL,
    [UNIDADMEDIDA] char(15) NULL,
    [lote] varchar(20) NULL,
    [rollo] varchar(4000) NULL,
    [consumo] decimal(18,2) NULL,
    [consumosubtotal] decimal(18,2) NULL,
    [valor] decimal(18,2) NULL,
    [subtotal] decimal(18,2) NULL,
    [anulado] int NULL,
    [ccostos] char(20) NULL,
    [ENSAMBLADO] int NULL,
    CONSTRAINT [PK_ordenesprodt2_2000] PRIMARY KEY ([id])
)
GO

-- OrdenProduccionEnsamble (_OrdenProduccionEnsamble)
CREATE TABLE [OrdenProduccionEnsamble] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Cliente] varchar(20) NULL,
    [Fecha] datetime NULL,
    [Unidades] decimal(18,2) NULL,
    [NumeroOrden] varchar(20) NULL,
    [Referencia] varchar(20) NULL,
    [Mrp] varchar(4000) NULL,
    [UnidadesDespachadas] decimal(18,2) NULL,
    [UnidadesFaltantes] decimal(18,2) NULL,
    [LoteCable] datetime NULL,
    [LotePolicarbonato] datetime NULL,
    [LoteLaton] datetime NULL,
    [Descripcion] varchar(4000) NULL,
    [Elemento] varchar(4000) NULL,
    [Caracteristica] varchar(4000) NULL,
    [VerificarEncaje] varchar(20) NULL,
    [VerificarLargo] varchar(20) NULL,
    [VerificarColor] varchar(20) NULL,
    [VerificarFijacion] varchar(20) NULL,
    [Observaciones] varchar(4000) NULL,
    [FechaEntrega] varchar(20) NULL,
    [Reviso] varchar(20) NULL,
    [Aprobo] varchar(20) NULL,
    [Despachado] varchar(20) NULL,
    CONSTRAINT [PK_OrdenProduccionEnsamble] PRIMARY KEY ([Consecutivo])
)
GO

-- OrdenProduccionInyeccion (_OrdenProduccionInyeccion)
CREATE TABLE [OrdenProduccionInyeccion] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    [Ejecuta] varchar(20) NULL,
    [Aprobo] varchar(20) NULL,
    [Referencia] varchar(20) NULL,
    [FechaEntregada] datetime NULL,
    [FechaDespachada] datetime NULL,
    [Tipo] varchar(20) NULL,
    [CantidadProgramada] decimal(18,2) NULL,
    [LotePolicarbonato] varchar(20) NULL,
    [UnidadesFaltantes] decimal(18,2) NULL,
    [UnidadesDespachadas] decimal(18,2) NULL,
    CONSTRAINT [PK_OrdenProduccionInyeccion] PRIMARY KEY ([Consecutivo])
)
GO

-- pedidosc1_2000 (_pedidosc1_2000)
CREATE TABLE [pedidosc1_2000] (
    [numero] char(12) NOT NULL,
    [mes] char(6) NULL,
    [anulado] int NULL,
    [factura] char(12) NULL,
    [fecha] datetime NULL,
    [nit] char(20) NULL,
    [valor] decimal(18,2) NULL,
    [iva] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(20) NULL,
    [DESDOS] decimal(18,2) NULL,
    [REQUISICION] char(5) NULL,
    [OBSERVACIONES] char(4000) NULL,
    [ELABORADOPOR] char(20) NULL,
    [PUERTOEMB] char(30) NULL,
    [PUERTODES] char(60) NULL,
    [INCOTERM] char(15) NULL,
    [MONEDA] char(10) NULL,
    [FORMAPAGO] char(30) NULL,
    [BODEGA] char(3) NULL,
    [PLAZO] decimal(18,2) NULL,
    [TASACAMBIO] decimal(18,2) NULL,
    [ZONA] char(3) NULL,
    [nocartera] int NULL,
    CONSTRAINT [PK_pedidosc1_2000] PRIMARY KEY ([numero])
)
GO

-- pedidosc2_2000 (_pedidosc2_2000)
CREATE TABLE [pedidosc2_2000] (
    [id] int IDENTITY(1,1) NOT NULL,
    [numero] char(12) NULL,
    [referencia] char(40) NULL,
    [descripcion] varchar(40) NULL,
    [valor] decimal(18,2) NULL,
    [cantidad] decimal(18,2) NULL,
    [cantidad2] decimal(18,2) NULL,
    [cantidad3] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [tarifaiva] decimal(18,2) NULL,
    [anulado] int NULL,
    [ccostos] varchar(20) NULL,
    [FECHAREQUERIDA] datetime NULL,
    [DESPACHOS] char(3) NULL,
    [UNIDADMEDIDA] char(15) NULL,
    [DOLARES] decimal(18,2) NULL,
    [CODIGOPEDIDO] char(15) NULL,
    [ENSAMBLADO] int NULL,
    CONSTRAINT [PK_pedidosc2_2000] PRIMARY KEY ([id])
)
GO

-- pedidosp1_2000 (_pedidosp1_2000)
CREATE TABLE [pedidosp1_2000] (
    [numero] char(12) NOT NULL,
    [mes] char(6) NULL,
    [anulado] int NULL,
    [factura] char(12) NULL,
    [fecha] datetime NULL,
    [nit] char(20) NULL,
    [valor] decimal(18,2) NULL,
    [iva] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(20) NULL,
    [DESDOS] decimal(18,2) NULL,
    [REQUISICION] char(5) NULL,
    [OBSERVACIONES] char(4000) NULL,
    [ELABORADOPOR] char(20) NULL,
    [PUERTOEMB] char(30) NULL,
    [PUERTODES] char(60) NULL,
    [INCOTERM] char(15) NULL,
    [MONEDA] char(10) NULL,
    [FORMAPAGO] char(30) NULL,
    [BODEGA] char(3) NULL,
    [PLAZO] decimal(18,2) NULL,
    [TASACAMBIO] decimal(18,2) NULL,
    [ZONA] char(3) NULL,
    [nocartera] int NULL,
    CONSTRAINT [PK_pedidosp1_2000] PRIMARY KEY ([numero])
)
GO

-- pedidosp2_2000 (_pedidosp2_2000)
CREATE TABLE [pedidosp2_2000] (
    [id] int IDENTITY(1,1) NOT NULL,
    [numero] char(12) NULL,
    [referencia] char(40) NULL,
    [descripcion] varchar(40) NULL,
    [valor] decimal(18,2) NULL,
    [cantidad] decimal(18,2) NULL,
    [cantidad2] decimal(18,2) NULL,
    [cantidad3] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [tarifaiva] decimal(18,2) NULL,
    [anulado] int NULL,
    [ccostos] varchar(20) NULL,
    [FECHAREQUERIDA] datetime NULL,
    [DESPACHOS] char(3) NULL,
    [UNIDADMEDIDA] char(15) NULL,
    [DOLARES] decimal(18,2) NULL,
    [CODIGOPEDIDO] char(15) NULL,
    [ENSAMBLADO] int NULL,
    CONSTRAINT [PK_pedidosp2_2000] PRIMARY KEY ([id])
)
GO

-- PeticionesQuejasReclamos (_PeticionesQuejasReclamos)
CREATE TABLE [PeticionesQuejasReclamos] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    CONSTRAINT [PK_PeticionesQuejasReclamos] PRIMARY KEY ([Consecutivo])
)
GO

-- pgastos1_2000 (_pgastos1_2000)
CREATE TABLE [pgastos1_2000] (
    [numero] char(12) NOT NULL,
    [mes] char(6) NULL,
    [anulado] int NULL,
    [fecha] datetime NULL,
    [nit] char(20) NULL,
    [vencimiento] datetime NULL,
    [factura] varchar(12) NULL,
    [cuentacontable] varchar(20) NULL,
    [valor] decimal(18,2) NULL,
    [espera] int NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] char(3) NULL,
    CONSTRAINT [PK_pgastos1_2000] PRIMARY KEY ([numero])
)
GO

-- pgastos2_2000 (_pgastos2_2000)
CREATE TABLE [pgastos2_2000] (
    [id] int IDENTITY(1,1) NOT NULL,
    [numero] char(12) NULL,
    [anulado] int NULL,
    [cuentacontable] varchar(20) NULL,
    [descripcion] varchar(40) NULL,
    [valor] decimal(18,2) NULL,
    [naturaleza] int NULL,
    [ccostos] varchar(20) NULL,
    [NIT] char(20) NULL,
    CONSTRAINT [PK_pgastos2_2000] PRIMARY KEY ([id])
)
GO

-- PlanCredito (_PlanCredito)
CREATE TABLE [PlanCredito] (
    [Numero] varchar(20) NOT NULL,
    [Fecha] datetime NULL,
    [Factura] varchar(20) NULL,
    [Valor] decimal(18,2) NULL,
    [Nit] varchar(20) NULL,
    [FormaPago] varchar(2) NULL,
    [Meses] decimal(18,2) NULL,
    [Dias] int NULL,
    [NumeroCuotas] int NULL,
    [CuotaInicial] decimal(18,2) NULL,
    [Interes] decimal(18,2) NULL,
    [InteresMora] decimal(18,2) NULL,
    [ConfiguracionCredito] varchar(2) NULL,
    CONSTRAINT [PK_PlanCredito] PRIMARY KEY ([Numero])
)
GO

-- PlanillaControlFotoCelda (_PlanillaControlFotoCelda)
CREATE TABLE [PlanillaControlFotoCelda] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    CONSTRAINT [PK_PlanillaControlFotoCelda] PRIMARY KEY ([Consecutivo])
)
GO

-- PlanSepare (_PlanSepare)
CREATE TABLE [PlanSepare] (
    [Numero] varchar(20) NOT NULL,
    [Fecha] datetime NULL,
    [Nit] varchar(20) NULL,
    [Bodega] varchar(3) NULL,
    [Valor] decimal(18,2) NULL,
    [Total] decimal(18,2) NULL,
    [TotalAbonado] decimal(18,2) NULL,
    [Iva] decimal(18,2) NULL,
    CONSTRAINT [PK_PlanSepare] PRIMARY KEY ([Numero])
)
GO

-- RBS (_RBS)
CREATE TABLE [RBS] (
    [RoleName] nvarchar(256) NOT NULL,
    [Process] varchar(20) NOT NULL,
    [Permission] varchar(20) NOT NULL,
    CONSTRAINT [PK_RBS] PRIMARY KEY ([RoleName], [Process], [Permission])
)
GO

-- recibos1_2000 (_recibos1_2000)
CREATE TABLE [recibos1_2000] (
    [numero] varchar(20) NOT NULL,
    [mes] char(6) NULL,
    [anulado] int NULL,
    [espera] int NULL,
    [nit] char(20) NULL,
    [fecha] datetime NULL,
    [cuentacontable] char(20) NULL,
    [vendedor] char(4) NULL,
    [valor] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [SALDO] decimal(18,2) NULL,
    [IMPRIMIRSALDO] int NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] char(3) NULL,
    [DOCUMENTO] char(12) NULL,
    CONSTRAINT [PK_recibos1_2000] PRIMARY KEY ([numero])
)
GO

-- recibos2_2000 (_recibos2_2000)
CREATE TABLE [recibos2_2000] (
    [numero] varchar(20) NULL,
    [anulado] int NULL,
    [nit] char(20) NULL,
    [factura] varchar(12) NULL,
    [descripcion] varchar(40) NULL,
    [valor] decimal(18,2) NULL,
    [cuentacontable] varchar(20) NULL,
    [naturaleza] int NULL,
    [id] int IDENTITY(1,1) NOT NULL,
    [ordenpago] varchar(12) NULL,
    [CCOSTOS] char(20) NULL,
    [CANTIDAD] decimal(18,2) NULL,
    CONSTRAINT [PK_recibos2_2000] PRIMARY KEY ([id])
)
GO

-- RegistroEvalucionEmpresasTransporte (_RegistroEvalucionEmpresasTransporte)
CREATE TABLE [RegistroEvalucionEmpresasTransporte] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    [Empresa] varchar(20) NULL,
    [Desde] datetime NULL,
    [Hasta] datetime NULL,
    [ServicioPrestadosPeriodo] decimal(18,2) NULL,
    [PosVentaPuntajeAsignado] decimal(18,2) NULL,
    [PosVentaQuejasAtendidasSolucionadas] decimal(18,2) NULL,
    [PosVentaQuejasNoSolucionadasContestadas] decimal(18,2) NULL,
    [PosVentaDemeritosTotales] decimal(18,2) NULL,
    [PosVentaPuntajeObtenido] decimal(18,2) NULL,
    [CumplimientoPrestadosPeriodo] decimal(18,2) NULL,
    [CumpliientoPuntateAsignado] decimal(18,2) NULL,
    [CumplimientoEnviosEntregadosTiempo] decimal(18,2) NULL,
    [CumplimientoEnviosRetrasados] decimal(18,2) NULL,
    [CumplimientoDemeritosTotales] decimal(18,2) NULL,
    [CumplimientoPuntajeObtenido] decimal(18,2) NULL,
    [PrecioPuntajeAsignado] decimal(18,2) NULL,
    [PrecioPrestadosPeriodo] decimal(18,2) NULL,
    [PrecioOrdenesIgualoMasBajoCompetencia] decimal(18,2) NULL,
    [PrecioOrdenes1a5MasAltoCompetencia] decimal(18,2) NULL,
    [PrecioOrdenes6a10MasAltoCompetencia] decimal(18,2) NULL,
    [PrecioOrdenes11a20MasAltoCompetencia] decimal(18,2) NULL,
    [PrecioOrdenes21a50MasAltoCompetencia] decimal(18,2) NULL,
    [PrecioOrdenes50MasAltoCompetencia] decimal(18,2) NULL,
    [PrecioDemeritosTotales] decimal(18,2) NULL,
    [PrecioPuntajeObtenido] decimal(18,2) NULL,
    [CondicionesPagoPrestadosPeriodo] decimal(18,2) NULL,
    [CondicionesPagoPuntajeAsignado] decimal(18,2) NULL,
    [CondicionesPagoOrdenesPagoa30dDiasoMas] decimal(18,2) NULL,
    [CondicionesPagoOrdenesExigiendoPagoaMenos30Dias] decimal(18,2) NULL,
    [CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia] decimal(18,2) NULL,
    [CondicionesPagoOrdenesExigiendoPagoContado] decimal(18,2) NULL,
    [CondicionesPagoDemeritosTotales] decimal(18,2) NULL,
    [CondicionesPagoPuntajeObtenido] decimal(18,2) NULL,
    [PuntajeTotalAsignado] decimal(18,2) NULL,
    [PuntajeTotalObtenido] decimal(18,2) NULL,
    [Realizo] varchar(20) NULL,
    [Reviso] varchar(20) NULL,
    [Aprobo] varchar(20) NULL,
    [Coordinador] varchar(20) NULL,
    CONSTRAINT [PK_RegistroEvalucionEmpresasTransporte] PRIMARY KEY ([Consecutivo])
)
GO

-- RegistroProductoNoConforme (_RegistroProductoNoConforme)
CREATE TABLE [RegistroProductoNoConforme] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    [Reviso] varchar(20) NULL,
    [Aprobo] varchar(20) NULL,
    CONSTRAINT [PK_RegistroProductoNoConforme] PRIMARY KEY ([Consecutivo])
)
GO

-- remision1_2000 (_remision1_2000)
CREATE TABLE [remision1_2000] (
    [numero] char(12) NOT NULL,
    [mes] char(6) NULL,
    [anulado] int NULL,
    [espera] int NULL,
    [fecha] datetime NULL,
    [nit] char(20) NULL,
    [vendedor] char(4) NULL,
    [valor] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [iva] decimal(18,2) NULL,
    [bodega] char(3) NULL,
    [vencimiento] datetime NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] char(3) NULL,
    [OBSERVACIONES] char(98) NULL,
    [DOCUMENTO] char(12) NULL,
    CONSTRAINT [PK_remision1_2000] PRIMARY KEY ([numero])
)
GO

-- remision2_2000 (_remision2_2000)
CREATE TABLE [remision2_2000] (
    [id] int IDENTITY(1,1) NOT NULL,
    [numero] char(12) NULL,
    [referencia] char(20) NULL,
    [descripcion] varchar(40) NULL,
    [valor] decimal(18,2) NULL,
    [cantidad] decimal(18,2) NULL,
    [descuento] decimal(18,2) NULL,
    [tarifaiva] decimal(18,2) NULL,
    [ensamblado] int NULL,
    [anulado] int NULL,
    [numeropedido] varchar(12) NULL,
    [ccostos] char(20) NULL,
    [UNIDADMEDIDA] char(15) NULL,
    [SERIE] varchar(50) NULL,
    CONSTRAINT [PK_remision2_2000] PRIMARY KEY ([id])
)
GO

-- retenciones (_retenciones)
CREATE TABLE [retenciones] (
    [retencion] char(2) NOT NULL,
    [porcentaje] decimal(18,2) NULL,
    [base] decimal(18,2) NULL,
    [cuentacompras] varchar(20) NULL,
    [detallecompras] varchar(30) NULL,
    [cuentaventas] varchar(20) NULL,
    [detalleventas] varchar(30) NULL,
    [anticipoiva] decimal(18,2) NULL,
    [porcentaje_SIMPLIFI] decimal(18,2) NULL,
    [cuenta_compras_SIMPLIFI] varchar(20) NULL,
    [cuenta_autoreteIVA_SIMPLIFI] varchar(20) NULL,
    [cuenta_autoreteFuente_Autorete] varchar(20) NULL,
    [detalle_autoreteFuente_Autoret] varchar(30) NULL,
    [CUENTA_ANTICIPOIVA] varchar(20) NULL,
    CONSTRAINT [PK_retenciones] PRIMARY KEY ([retencion])
)
GO

-- SalidasAjustes_Encabezado (_SalidasAjustes_Encabezado)
CREATE TABLE [SalidasAjustes_Encabezado] (
    [NUMERO] int IDENTITY(1,1) NOT NULL,
    [MES] char(6) NULL,
    [ANULADO] int NULL,
    [FECHA] datetime NULL,
    [OBSERVACIONES] varchar(80) NULL,
    [BODEGA] char(3) NULL,
    [ESPERA] int NULL,
    [CUENTADEBITO] varchar(20) NULL,
    [CUENTACREDITO] varchar(20) NULL,
    [VALOR] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [PLANPRODUCCION] decimal(18,2) NULL,
    [PUESTOTRABAJO] char(6) NULL,
    [IDORDENP] char(10) NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] char(3) NULL,
    [CLIENTE] varchar(20) NULL,
    [VENDEDOR] varchar(4) NULL,
    CONSTRAINT [PK_SalidasAjustes_Encabezado] PRIMARY KEY ([NUMERO])
)
GO

-- SocializacionControlRegistros (_SocializacionControlRegistros)
CREATE TABLE [SocializacionControlRegistros] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    [TipoSolicitud] int NULL,
    [TipoArchivoDocumento] int NULL,
    [Solicitante] varchar(4000) NULL,
    [Cargo] varchar(4000) NULL,
    [CambiosRealizar] text NULL,
    [RazonSolicitud] text NULL,
    [JustificacionRechazo] text NULL,
    [AproboSolicitud] int NULL,
    [Elaboro] varchar(20) NULL,
    [Reviso] varchar(20) NULL,
    [Aprobo] varchar(20) NULL,
    CONSTRAINT [PK_SocializacionControlRegistros] PRIMARY KEY ([Consecutivo])
)
GO

-- TabulacionEvaluacionProveedores (_TabulacionEvaluacionProveedores)
CREATE TABLE [TabulacionEvaluacionProveedores] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    CONSTRAINT [PK_TabulacionEvaluacionProveedores] PRIMARY KEY ([Consecutivo])
)
GO

-- TBLAJUSTE (_TBLAJUSTE)
CREATE TABLE [TBLAJUSTE] (
    [REFERENCIA] varchar(20) NOT NULL,
    [CANTIDAD] decimal(18,2) NULL,
    [BODEGA] varchar(3) NOT NULL,
    [MES] varchar(6) NOT NULL,
    CONSTRAINT [PK_TBLAJUSTE] PRIMARY KEY ([REFERENCIA], [BODEGA], [MES])
)
GO

-- TBLASIGNACIONES (_TBLASIGNACIONES)
CREATE TABLE [TBLASIGNACIONES] (
    [CODIGO] varchar(3) NOT NULL,
    [NOMBRE] varchar(4000) NULL,
    [PORCENTAJE] decimal(18,2) NULL,
    CONSTRAINT [PK_TBLASIGNACIONES] PRIMARY KEY ([CODIGO])
)
GO

-- TBLBANCOS (_TBLBANCOS)
CREATE TABLE [TBLBANCOS] (
    [CODIGO] varchar(2) NOT NULL,
    [NOMBRE] varchar(30) NULL,
    [SUCURSAL] varchar(15) NULL,
    [CUENTA] varchar(14) NULL,
    [MONEDA] varchar(2) NULL,
    [CUENTACONTABLE] varchar(20) NULL,
    [CHEQUERADESDE] varchar(8) NULL,
    [CHEQUERAHASTA] varchar(8) NULL,
    [NUMEROCHEQUE] varchar(8) NULL,
    [REQUIEREDOSXMIL] varchar(4) NULL,
    [ARCHIVOFORMATO] varchar(70) NULL,
    CONSTRAINT [PK_TBLBANCOS] PRIMARY KEY ([CODIGO])
)
GO

-- TBLBODEGAS (_TBLBODEGAS)
CREATE TABLE [TBLBODEGAS] (
    [CODIGO] varchar(3) NOT NULL,
    [NOMBRE] varchar(30) NULL,
    CONSTRAINT [PK_TBLBODEGAS] PRIMARY KEY ([CODIGO])
)
GO

-- TBLCENTROSCOSTOS (_TBLCENTROSCOSTOS)
CREATE TABLE [TBLCENTROSCOSTOS] (
    [CODIGO] varchar(20) NOT NULL,
    [NOMBRE] varchar(30) NULL,
    CONSTRAINT [PK_TBLCENTROSCOSTOS] PRIMARY KEY ([CODIGO])
)
GO

-- TBLCLIENTESN (_TBLCLIENTESN)
CREATE TABLE [TBLCLIENTESN] (
    [NIT] varchar(20) NOT NULL,
    [ZONA] varchar(3) NULL,
    [RAZONSOCIAL] varchar(60) NULL,
    [SEXO] varchar(1) NULL,
    [CONTACTO] varchar(30) NULL,
    [DIRECCION] varchar(40) NULL,
    [CIUDAD] varchar(30) NULL,
    [TELEFONOS] varchar(4000) NULL,
    [TELEFONOS2] varchar(4000) NULL,
    [FAX] varchar(7) NULL,
    [EMAIL] varchar(60) NULL,
    [PLAZOCREDITO] int NULL,
    [CUPOASIGNADO] decimal(18,2) NULL,
    [PRECIOVENTA] int NULL,
    [DESCUENTO] decimal(18,2) NULL,
    [ACTIVO] int NULL,
    [VENDEDOR] varchar(4) NULL,
    [GRANCONTRIBUYENTE] int NULL,
    [RETENEDORFUENTE] int NULL,
    [RETENEDORICA] int NULL,
    [CUENTACONTABLE] varchar(20) NULL,
    [REGIMENCOMUN] int NULL,
    [REGIMENSIMPLIFICADO] int NULL,
    [DIRECCIONENTREGA] varchar(30) NULL,
    [CLASIFICACION] decimal(18,2) NULL,
    [OBSERVACIONES] varchar(78) NULL,
    [PAIS] varchar(20) NULL,
    [TIPOCLIENTE] decimal(18,2) NULL,
    [LOCALIZACION] varchar(5) NULL,
    [PERSONA] varchar(5) NULL,
    [SECTOR] varchar(5) NULL,
    [FECHANACIMIENTO] datetime NULL,
    [CODIGOCIUDAD] varchar(5) NULL,
    [CATEGORIA] varchar(5) NULL,
    [CIUDADENTREGA] varchar(18) NULL,
    [TIPODOCUMENTO] int NULL,
    [APELLIDO1] varchar(30) NULL,
    [APELLIDO2] varchar(30) NULL,
    [NOMBRE1] varchar(30) NULL,
    [NOMBRE2] varchar(30) NULL,
    [DV] varchar(1) NULL,
    [SIMPLIFICADO] int NULL,
    [AUTORETENEDOR] int NULL,
    [DEPARTAMENTO] varchar(4000) NULL,
    [CODMEDIOSMAGNETICOS] varchar(20) NULL,
    [NOMBRECIUDAD] varchar(30) NULL,
    [FECHACREACION] datetime NULL,
    [CONTADO] int NULL,
    CONSTRAINT [PK_TBLCLIENTESN] PRIMARY KEY ([NIT])
)
GO

-- TBLCOLORES (_TBLCOLORES)
CREATE TABLE [TBLCOLORES] (
    [CODIGO] varchar(3) NOT NULL,
    [NOMBRE] varchar(30) NULL,
    [ASIGNACION] varchar(4000) NULL,
    CONSTRAINT [PK_TBLCOLORES] PRIMARY KEY ([CODIGO])
)
GO

-- TblComandas (_TblComandas)
CREATE TABLE [TblComandas] (
    [id] int IDENTITY(1,1) NOT NULL,
    [Impresora] varchar(4000) NULL,
    [FormatoImpresion] varchar(4000) NULL,
    CONSTRAINT [PK_TblComandas] PRIMARY KEY ([id])
)
GO

-- TBLCOMPRAS (_TBLCOMPRAS)
CREATE TABLE [TBLCOMPRAS] (
    [NUMERO] int IDENTITY(1,1) NOT NULL,
    [ESPERA] int NULL,
    [MES] varchar(6) NULL,
    [ANULADO] int NULL,
    [FECHA] datetime NULL,
    [VENCIMIENTO] datetime NULL,
    [FACTURA] varchar(12) NULL,
    [NIT] varchar(20) NULL,
    [BODEGA] varchar(3) NULL,
    [VALOR] decimal(18,2) NULL,
    [DESCUENTO] decimal(18,2) NULL,
    [IVA] decimal(18,2) NULL,
    [CODIGORETENCION] varchar(2) NULL,
    [RETEFUENTE] decimal(18,2) NULL,
    [ANTICIPOIVA] decimal(18,2) NULL,
    [RETENCIONICA] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] varchar(8) NULL,
    [TRASLADOGM] int NULL,
    [RETENCIONIVA] decimal(18,2) NULL,
    [BASEIVA] decimal(18,2) NULL,
    [DOCUMENTO] varchar(12) NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] varchar(3) NULL,
    CONSTRAINT [PK_TBLCOMPRAS] PRIMARY KEY ([NUMERO])
)
GO

-- TBLCOMPROBANTES (_TBLCOMPROBANTES)
CREATE TABLE [TBLCOMPROBANTES] (
    [CODIGO] varchar(3) NOT NULL,
    [NOMBRE] varchar(30) NULL,
    [IDENTIFICADOR] varchar(20) NULL,
    CONSTRAINT [PK_TBLCOMPROBANTES] PRIMARY KEY ([CODIGO])
)
GO

-- TBLCONSECUTIVOS (_TBLCONSECUTIVOS)
CREATE TABLE [TBLCONSECUTIVOS] (
    [codigo] char(3) NOT NULL,
    [documento] int NULL,
    [descripcion] char(30) NULL,
    [prefijo] varchar(4) NULL,
    [inicial] varchar(8) NULL,
    [resolucion] varchar(10) NULL,
    [fecha] datetime NULL,
    [desde] varchar(8) NULL,
    [hasta] varchar(8) NULL,
    [post] int NULL,
    [sql] text NULL,
    [timestamp_column] timestamp,
    [bandera] int NULL,
    [formatoimpresion] varchar(4000) NULL,
    CONSTRAINT [PK_TBLCONSECUTIVOS] PRIMARY KEY ([codigo])
)
GO

-- TBLCOSTOS (_TBLCOSTOS)
CREATE TABLE [TBLCOSTOS] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [BODEGA] varchar(3) NULL,
    [REFERENCIA] varchar(20) NULL,
    [CANTIDAD] decimal(18,2) NULL,
    [COSTO] decimal(18,2) NULL,
    [COSTOPONDERADO] decimal(18,2) NULL,
    [FECHA] datetime NULL,
    [DOCUMENTO] varchar(20) NULL,
    CONSTRAINT [PK_TBLCOSTOS] PRIMARY KEY ([ID])
)
GO

-- TBLCUENTASXCOBRAR (_TBLCUENTASXCOBRAR)
CREATE TABLE [TBLCUENTASXCOBRAR] (
    [numero] char(12) NOT NULL,
    [zona] char(3) NULL,
    [mes] char(6) NOT NULL,
    [anulado] int NULL,
    [nit] char(20) NULL,
    [fecha] datetime NULL,
    [vencimiento] datetime NULL,
    [vendedor] char(4) NULL,
    [valor] decimal(18,2) NULL,
    [saldo_ini_mes] decimal(18,2) NULL,
    [debitos] decimal(18,2) NULL,
    [creditos] decimal(18,2) NULL,
    [saldo_inicial] int NULL,
    [cuentacontable] varchar(20) NULL,
    [TasaCambio] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    CONSTRAINT [PK_TBLCUENTASXCOBRAR] PRIMARY KEY ([numero], [mes])
)
GO

-- TBLCUENTASXPAGAR (_TBLCUENTASXPAGAR)
CREATE TABLE [TBLCUENTASXPAGAR] (
    [numero] char(12) NOT NULL,
    [documento] char(12) NULL,
    [mes] char(6) NOT NULL,
    [anulado] int NULL,
    [nit] char(20) NOT NULL,
    [zona] char(3) NULL,
    [fecha] datetime NULL,
    [vencimiento] datetime NULL,
    [valor] decimal(18,2) NULL,
    [saldo_ini_mes] decimal(18,2) NULL,
    [debitos] decimal(18,2) NULL,
    [creditos] decimal(18,2) NULL,
    [gasto] int NULL,
    [saldo_inicial] int NULL,
    [cuentacontable] varchar(20) NULL,
    [TasaCambio] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    CONSTRAINT [PK_TBLCUENTASXPAGAR] PRIMARY KEY ([numero], [mes], [nit])
)
GO

-- TBLDANE (_TBLDANE)
CREATE TABLE [TBLDANE] (
    [CODIGO] varchar(5) NOT NULL,
    [CODIGODEPARTAMENTO] varchar(2) NULL,
    [NOMBREDEPARTAMENTO] varchar(500) NULL,
    [CODIGOMUNICIPIO] varchar(3) NULL,
    [NOMBREMUNICIPIO] varchar(500) NULL,
    CONSTRAINT [PK_TBLDANE] PRIMARY KEY ([CODIGO])
)
GO

-- TBLDEPARTAMENTOS (_TBLDEPARTAMENTOS)
CREATE TABLE [TBLDEPARTAMENTOS] (
    [CODIGO] varchar(6) NOT NULL,
    [NOMBRE] varchar(40) NULL,
    CONSTRAINT [PK_TBLDEPARTAMENTOS] PRIMARY KEY ([CODIGO])
)
GO

-- TBLDETALLESCOMPRAS (_TBLDETALLESCOMPRAS)
CREATE TABLE [TBLDETALLESCOMPRAS] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [NUMERO] int NULL,
    [REFERENCIA] varchar(20) NULL,
    [DESCRIPCION] varchar(40) NULL,
    [VALOR] decimal(18,2) NULL,
    [CANTIDAD] decimal(18,2) NULL,
    [DESCUENTO] decimal(18,2) NULL,
    [TARIFAIVA] decimal(18,2) NULL,
    [ANULADO] int NULL,
    [NUMEROPEDIDO] varchar(12) NULL,
    [NUMEROENTRADA] varchar(12) NULL,
    [CCOSTOS] varchar(20) NULL,
    [UNIDADMEDIDA] varchar(15) NULL,
    [ENSAMBLADO] int NULL,
    CONSTRAINT [PK_TBLDETALLESCOMPRAS] PRIMARY KEY ([ID])
)
GO

-- TBLDETALLESENTRADASESPECIALES (_TBLDETALLESENTRADASESPECIALES)
CREATE TABLE [TBLDETALLESENTRADASESPECIALES] (
    [NUMERO] varchar(12) NULL,
    [ID] int IDENTITY(1,1) NOT NULL,
    [ANULADO] int NULL,
    [REFERENCIA] char(20) NULL,
    [DESCRIPCION] varchar(40) NULL,
    [CANTIDAD] decimal(18,2) NULL,
    [CCOSTOS] varchar(20) NULL,
    [VALOR] decimal(18,2) NULL,
    [TARIFAIVA] decimal(18,2) NULL,
    [SERIE] char(10) NULL,
    [ROLLO] int NULL,
    [OBSERVACION] char(78) NULL,
    [FACTURA] char(12) NULL,
    [ENSAMBLADO] int NULL,
    [DESCUENTO] decimal(18,2) NULL,
    CONSTRAINT [PK_TBLDETALLESENTRADASESPECIALES] PRIMARY KEY ([ID])
)
GO

-- TBLDETALLESFACTURAS (_TBLDETALLESFACTURAS)
CREATE TABLE [TBLDETALLESFACTURAS] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [NUMERO] char(12) NULL,
    [REFERENCIA] varchar(20) NULL,
    [DESCRIPCION] varchar(78) NULL,
    [VALOR] decimal(18,2) NULL,
    [CANTIDAD] decimal(18,2) NULL,
    [DESCUENTO] decimal(18,2) NULL,
    [TARIFAIVA] decimal(18,2) NULL,
    [NUMEROREMISION] varchar(12) NULL,
    [ENSAMBLADO] int NULL,
    [ANULADO] int NULL,
    [NUMEROPEDIDO] varchar(12) NULL,
    [CCOSTOS] varchar(20) NULL,
    [UNIDADMEDIDA] varchar(15) NULL,
    [SERIE] varchar(50) NULL,
    [DOLARES] decimal(18,2) NULL,
    [CODIGOPROD] varchar(50) NULL,
    [PLANPROD] varchar(50) NULL,
    [DESCRIPCIONDOS] varchar(78) NULL,
    [BASE] int NULL,
    [MITAD] int NULL,
    [DIVISION] int NULL,
    [PERSONAS] decimal(18,2) NULL,
    CONSTRAINT [PK_TBLDETALLESFACTURAS] PRIMARY KEY ([ID])
)
GO

-- TBLDETALLESFACTURASN (_TBLDETALLESFACTURASN)
CREATE TABLE [TBLDETALLESFACTURASN] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [NUMERO] char(12) NULL,
    [REFERENCIA] varchar(20) NULL,
    [DESCRIPCION] varchar(78) NULL,
    [VALOR] decimal(18,2) NULL,
    [CANTIDAD] decimal(18,2) NULL,
    [DESCUENTO] decimal(18,2) NULL,
    [TARIFAIVA] decimal(18,2) NULL,
    [NUMEROREMISION] varchar(12) NULL,
    [ENSAMBLADO] int NULL,
    [DETALLEENSAMBLADO] int NULL,
    [ANULADO] int NULL,
    [NUMEROPEDIDO] varchar(12) NULL,
    [CCOSTOS] varchar(20) NULL,
    [UNIDADMEDIDA] varchar(15) NULL,
    [SERIE] varchar(50) NULL,
    [DOLARES] decimal(18,2) NULL,
    [CODIGOPROD] varchar(50) NULL,
    [PLANPROD] varchar(50) NULL,
    [DESCRIPCIONDOS] varchar(78) NULL,
    [IDENSAMBLADO] varchar(20) NULL,
    [COSTO] decimal(18,2) NULL,
    [GRUPO] char(20) NULL,
    [CODIGO] char(20) NULL,
    [ORDENDECOMPRA] char(20) NULL,
    CONSTRAINT [PK_TBLDETALLESFACTURASN] PRIMARY KEY ([ID])
)
GO

-- TBLDETALLESFACTURASTMP (_TBLDETALLESFACTURASTMP)
CREATE TABLE [TBLDETALLESFACTURASTMP] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [NUMERO] char(12) NULL,
    [REFERENCIA] varchar(20) NULL,
    [DESCRIPCION] varchar(78) NULL,
    [VALOR] decimal(18,2) NULL,
    [CANTIDAD] decimal(18,2) NULL,
    [DESCUENTO] decimal(18,2) NULL,
    [TARIFAIVA] decimal(18,2) NULL,
    [NUMEROREMISION] varchar(12) NULL,
    [ENSAMBLADO] int NULL,
    [ANULADO] int NULL,
    [NUMEROPEDIDO] varchar(12) NULL,
    [CCOSTOS] varchar(20) NULL,
    [UNIDADMEDIDA] varchar(15) NULL,
    [SERIE] varchar(50) NULL,
    [DOLARES] decimal(18,2) NULL,
    [CODIGOPROD] varchar(50) NULL,
    [PLANPROD] varchar(50) NULL,
    [DESCRIPCIONDOS] varchar(78) NULL,
    [BASE] int NULL,
    [MITAD] int NULL,
    [DIVISION] int NULL,
    [PERSONAS] decimal(18,2) NULL,
    [IMPRESO] int NULL,
    CONSTRAINT [PK_TBLDETALLESFACTURASTMP] PRIMARY KEY ([ID])
)
GO

-- TBLDETALLESSALIDASESPECIALES (_TBLDETALLESSALIDASESPECIALES)
CREATE TABLE [TBLDETALLESSALIDASESPECIALES] (
    [NUMERO] varchar(12) NULL,
    [ANULADO] int NULL,
    [ID] int IDENTITY(1,1) NOT NULL,
    [CCOSTOS] char(20) NULL,
    [REFERENCIA] char(20) NULL,
    [DESCRIPCION] varchar(40) NULL,
    [CANTIDAD] decimal(18,2) NULL,
    [VALOR] decimal(18,2) NULL,
    [TARIFAIVA] decimal(18,2) NULL,
    [UNIDADMEDIDA] char(15) NULL,
    [PENDIENTE] decimal(18,2) NULL,
    [SALDOACTUAL] decimal(18,2) NULL,
    [ENSAMBLADO] int NULL,
    [DESCUENTO] decimal(18,2) NULL,
    [CENTROCOSTOS] char(10) NULL,
    CONSTRAINT [PK_TBLDETALLESSALIDASESPECIALES] PRIMARY KEY ([ID])
)
GO

-- TBLDOMICILIOS (_TBLDOMICILIOS)
CREATE TABLE [TBLDOMICILIOS] (
    [CODIGO] varchar(6) NOT NULL,
    [NOMBRE] varchar(30) NULL,
    CONSTRAINT [PK_TBLDOMICILIOS] PRIMARY KEY ([CODIGO])
)
GO

-- TBLENTRADASESPECIALES (_TBLENTRADASESPECIALES)
CREATE TABLE [TBLENTRADASESPECIALES] (
    [NUMERO] int IDENTITY(1,1) NOT NULL,
    [MES] varchar(6) NULL,
    [ANULADO] int NULL,
    [FECHA] datetime NULL,
    [ESPERA] int NULL,
    [OBSERVACIONES] varchar(80) NULL,
    [BODEGA] char(3) NULL,
    [CUENTADEBITO] varchar(20) NULL,
    [CUENTACREDITO] varchar(20) NULL,
    [VALOR] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] varchar(50) NULL,
    [TRASLADO_PYG] int NULL,
    [CODIGOPROD] char(10) NULL,
    [PLANPROD] char(10) NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] char(3) NULL,
    CONSTRAINT [PK_TBLENTRADASESPECIALES] PRIMARY KEY ([NUMERO])
)
GO

-- TBLEQUIVALENCIAS (_TBLEQUIVALENCIAS)
CREATE TABLE [TBLEQUIVALENCIAS] (
    [REFERENCIA] varchar(20) NOT NULL,
    [NOMBRE] varchar(70) NULL,
    [CANTIDAD] decimal(18,2) NULL,
    CONSTRAINT [PK_TBLEQUIVALENCIAS] PRIMARY KEY ([REFERENCIA])
)
GO

-- TBLFACTURAS (_TBLFACTURAS)
CREATE TABLE [TBLFACTURAS] (
    [NUMERO] char(12) NOT NULL,
    [MES] varchar(6) NULL,
    [ANULADO] int NULL,
    [FECHA] datetime NULL,
    [NIT] varchar(20) NULL,
    [VENCIMIENTO] datetime NULL,
    [VENDEDOR] varchar(4) NULL,
    [TERMINAL] varchar(3) NULL,
    [VALOR] decimal(18,2) NULL,
    [DESCUENTO] decimal(18,2) NULL,
    [CODIGORETENCION] varchar(2) NULL,
    [RETEFUENTE] decimal(18,2) NULL,
    [ANTICIPOIVA] decimal(18,2) NULL,
    [IVA] decimal(18,2) NULL,
    [BODEGA] varchar(3) NULL,
    [ESPERA] int NULL,
    [IMPRESO] int NULL,
    [RETENCIONICA] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] varchar(8) NULL,
    [TRASLADO_GM] int NULL,
    [PEDIDO] varchar(12) NULL,
    [ORDENCOMPRA] varchar(30) NULL,
    [ICOTERM] varchar(20) NULL,
    [PUERTOEMBARQUE] varchar(15) NULL,
    [PUERTOLLEGADA] varchar(15) NULL,
    [OBSERVACIONES] varchar(98) NULL,
    [OBSERVACIOND] varchar(150) NULL,
    [OBSERVACIONT] varchar(98) NULL,
    [OBSERVACIONC] varchar(98) NULL,
    [OBSERVACION] varchar(70) NULL,
    [PESONETO] decimal(18,2) NULL,
    [PESOBRUTO] decimal(18,2) NULL,
    [TOTALBULTOS] decimal(18,2) NULL,
    [ORIGINARIA] int NULL,
    [PLAZO] decimal(18,2) NULL,
    [TASACAMBIO] decimal(18,2) NULL,
    [REMISION] varchar(50) NULL,
    [ANTICIPO] decimal(18,2) NULL,
    [CPAGO] int NULL,
    [DIRECCIONENTREGA] varchar(30) NULL,
    [SERIALES] int NULL,
    [DOCUMENTO] varchar(12) NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] varchar(3) NULL,
    [DOMICILIO] varchar(6) NULL,
    [FORMAPAGO] varchar(2) NULL,
    [PROPINA] decimal(18,2) NULL,
    [DEVUELTO] decimal(18,2) NULL,
    [RECIBIDO] decimal(18,2) NULL,
    [VALORDOMICILIO] decimal(18,2) NULL,
    [PROPINAEFECTIVO] int NULL,
    [MESA] varchar(6) NULL,
    CONSTRAINT [PK_TBLFACTURAS] PRIMARY KEY ([NUMERO])
)
GO

-- TBLFACTURASN (_TBLFACTURASN)
CREATE TABLE [TBLFACTURASN] (
    [NUMERO] char(12) NOT NULL,
    [MES] varchar(6) NULL,
    [ANULADO] int NULL,
    [FECHA] datetime NULL,
    [NIT] varchar(20) NULL,
    [VENCIMIENTO] datetime NULL,
    [VENDEDOR] varchar(4) NULL,
    [TERMINAL] varchar(3) NULL,
    [VALOR] decimal(18,2) NULL,
    [DESCUENTO] decimal(18,2) NULL,
    [CODIGORETENCION] varchar(2) NULL,
    [RETEFUENTE] decimal(18,2) NULL,
    [ANTICIPOIVA] decimal(18,2) NULL,
    [IVA] decimal(18,2) NULL,
    [BODEGA] varchar(3) NULL,
    [ESPERA] int NULL,
    [IMPRESO] int NULL,
    [RETENCIONICA] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] varchar(8) NULL,
    [TRASLADO_GM] int NULL,
    [PEDIDO] varchar(12) NULL,
    [ORDENCOMPRA] varchar(4000) NULL,
    [ICOTERM] varchar(20) NULL,
    [PUERTOEMBARQUE] varchar(15) NULL,
    [PUERTOLLEGADA] varchar(15) NULL,
    [OBSERVACIONES] varchar(4000) NULL,
    [OBSERVACIOND] varchar(150) NULL,
    [OBSERVACIONT] varchar(98) NULL,
    [OBSERVACIONC] varchar(98) NULL,
    [OBSERVACION] varchar(70) NULL,
    [PESONETO] decimal(18,2) NULL,
    [PESOBRUTO] decimal(18,2) NULL,
    [TOTALBULTOS] decimal(18,2) NULL,
    [ORIGINARIA] int NULL,
    [PLAZO] decimal(18,2) NULL,
    [TASACAMBIO] decimal(18,2) NULL,
    [REMISION] varchar(50) NULL,
    [ANTICIPO] decimal(18,2) NULL,
    [CPAGO] int NULL,
    [DIRECCIONENTREGA] varchar(30) NULL,
    [SERIALES] int NULL,
    [DOCUMENTO] varchar(12) NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] varchar(3) NULL,
    [ORDENPRODUCCION] varchar(4000) NULL,
    [FLETE] decimal(18,2) NULL,
    CONSTRAINT [PK_TBLFACTURASN] PRIMARY KEY ([NUMERO])
)
GO

-- TBLFACTURASTMP (_TBLFACTURASTMP)
CREATE TABLE [TBLFACTURASTMP] (
    [NUMERO] char(12) NOT NULL,
    [MES] varchar(6) NULL,
    [ANULADO] int NULL,
    [FECHA] datetime NULL,
    [NIT] varchar(20) NULL,
    [VENCIMIENTO] datetime NULL,
    [VENDEDOR] varchar(4) NULL,
    [TERMINAL] varchar(3) NULL,
    [VALOR] decimal(18,2) NULL,
    [DESCUENTO] decimal(18,2) NULL,
    [CODIGORETENCION] varchar(2) NULL,
    [RETEFUENTE] decimal(18,2) NULL,
    [ANTICIPOIVA] decimal(18,2) NULL,
    [IVA] decimal(18,2) NULL,
    [BODEGA] varchar(3) NULL,
    [ESPERA] int NULL,
    [IMPRESO] int NULL,
    [RETENCIONICA] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] varchar(8) NULL,
    [TRASLADO_GM] int NULL,
    [PEDIDO] varchar(12) NULL,
    [ORDENCOMPRA] varchar(30) NULL,
    [ICOTERM] varchar(20) NULL,
    [PUERTOEMBARQUE] varchar(15) NULL,
    [PUERTOLLEGADA] varchar(15) NULL,
    [OBSERVACIONES] varchar(98) NULL,
    [OBSERVACIOND] varchar(150) NULL,
    [OBSERVACIONT] varchar(98) NULL,
    [OBSERVACIONC] varchar(98) NULL,
    [OBSERVACION] varchar(70) NULL,
    [PESONETO] decimal(18,2) NULL,
    [PESOBRUTO] decimal(18,2) NULL,
    [TOTALBULTOS] decimal(18,2) NULL,
    [ORIGINARIA] int NULL,
    [PLAZO] decimal(18,2) NULL,
    [TASACAMBIO] decimal(18,2) NULL,
    [REMISION] varchar(50) NULL,
    [ANTICIPO] decimal(18,2) NULL,
    [CPAGO] int NULL,
    [DIRECCIONENTREGA] varchar(30) NULL,
    [SERIALES] int NULL,
    [DOCUMENTO] varchar(12) NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] varchar(3) NULL,
    [DOMICILIO] varchar(6) NULL,
    [FORMAPAGO] varchar(2) NULL,
    [PROPINA] decimal(18,2) NULL,
    [DEVUELTO] decimal(18,2) NULL,
    [RECIBIDO] decimal(18,2) NULL,
    [VALORDOMICILIO] decimal(18,2) NULL,
    [PROPINAEFECTIVO] int NULL,
    [MESA] varchar(6) NULL,
    CONSTRAINT [PK_TBLFACTURASTMP] PRIMARY KEY ([NUMERO])
)
GO

-- TBLFIGURAS (_TBLFIGURAS)
CREATE TABLE [TBLFIGURAS] (
    [CODIGO] varchar(3) NOT NULL,
    [NOMBRE] varchar(4000) NULL,
    [PORCENTAJE] decimal(18,2) NULL,
    CONSTRAINT [PK_TBLFIGURAS] PRIMARY KEY ([CODIGO])
)
GO

-- TBLFORMASPAGOS (_TBLFORMASPAGOS)
CREATE TABLE [TBLFORMASPAGOS] (
    [CODIGO] varchar(2) NOT NULL,
    [NOMBRE] varchar(255) NULL,
    [CUENTACONTABLE] varchar(20) NULL,
    [COMISION] decimal(18,2) NULL,
    [RETENCION] decimal(18,2) NULL,
    [DIAS] int NULL,
    CONSTRAINT [PK_TBLFORMASPAGOS] PRIMARY KEY ([CODIGO])
)
GO

-- TBLGRUPOS (_TBLGRUPOS)
CREATE TABLE [TBLGRUPOS] (
    [CODIGO] varchar(6) NOT NULL,
    [NOMBRE] varchar(30) NULL,
    [TARIFAIVA] varchar(1) NULL,
    [RETENCION] varchar(2) NULL,
    [RETEICA] varchar(3) NULL,
    [ORDEN] int NULL,
    CONSTRAINT [PK_TBLGRUPOS] PRIMARY KEY ([CODIGO])
)
GO

-- TblHistorialMovimientos (_TblHistorialMovimientos)
CREATE TABLE [TblHistorialMovimientos] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Usuario] varchar(20) NULL,
    [Fecha] datetime NULL,
    [Numero] varchar(20) NULL,
    [Modulo] varchar(20) NULL,
    [Proceso] int NULL,
    [Referencia] varchar(20) NULL,
    [Bodega] varchar(3) NULL,
    [SaldoInicial] decimal(18,2) NULL,
    [Suma] decimal(18,2) NULL,
    [Resta] decimal(18,2) NULL,
    [SaldoFinal] decimal(18,2) NULL,
    CONSTRAINT [PK_TblHistorialMovimientos] PRIMARY KEY ([Id])
)
GO

-- TBLLINEAS (_TBLLINEAS)
CREATE TABLE [TBLLINEAS] (
    [CODIGO] varchar(20) NOT NULL,
    [NOMBRE] varchar(50) NULL,
    CONSTRAINT [PK_TBLLINEAS] PRIMARY KEY ([CODIGO])
)
GO

-- TBLMESAS (_TBLMESAS)
CREATE TABLE [TBLMESAS] (
    [CODIGO] varchar(6) NOT NULL,
    [NOMBRE] varchar(255) NULL,
    [DESCRIPCION] varchar(255) NULL,
    [ORDEN] int NULL,
    [ZONARESTAURANTE] varchar(6) NULL,
    CONSTRAINT [PK_TBLMESAS] PRIMARY KEY ([CODIGO])
)
GO

-- TBLMONEDAS (_TBLMONEDAS)
CREATE TABLE [TBLMONEDAS] (
    [CODIGO] varchar(2) NOT NULL,
    [NOMBRE] varchar(30) NULL,
    [SIMBOLO] varchar(3) NULL,
    [TASACAMBIO] varchar(50) NULL,
    CONSTRAINT [PK_TBLMONEDAS] PRIMARY KEY ([CODIGO])
)
GO

-- TBLMOVIMIENTOS (_TBLMOVIMIENTOS)
CREATE TABLE [TBLMOVIMIENTOS] (
    [BODEGA] varchar(3) NOT NULL,
    [MES] varchar(6) NOT NULL,
    [CCOSTOS] varchar(20) NOT NULL,
    [REFERENCIA] varchar(20) NOT NULL,
    [SALDOINICIAL] decimal(18,2) NULL,
    [COSTOINICIAL] decimal(18,2) NULL,
    [VENTAS] decimal(18,2) NULL,
    [COMPRAS] decimal(18,2) NULL,
    [ENTRADASESPECIALES] decimal(18,2) NULL,
    [SALIDASESPECIALES] decimal(18,2) NULL,
    [VALORVENTAS] decimal(18,2) NULL,
    [VALORCOMPRAS] decimal(18,2) NULL,
    [COSTOPONDERADOFINAL] decimal(18,2) NULL,
    [PROVEEDORULTIMACOMPRA] varchar(20) NULL,
    [FECHAULTIMACOMPRA] datetime NULL,
    [VALORULTIMACOMPRA] decimal(18,2) NULL,
    [RESERVASCLIENTE] decimal(18,2) NULL,
    [COSTOINICIALAJUSTADO] decimal(18,2) NULL,
    [COSTOPONDERADOFINALAJUSTADO] decimal(18,2) NULL,
    [COSTOINICIALAJUSTADOMES] decimal(18,2) NULL,
    [RESERVASINICIAL] decimal(18,2) NULL,
    CONSTRAINT [PK_TBLMOVIMIENTOS] PRIMARY KEY ([BODEGA], [MES], [CCOSTOS], [REFERENCIA])
)
GO

-- TBLMOVIMIENTOSBANCOS (_TBLMOVIMIENTOSBANCOS)
CREATE TABLE [TBLMOVIMIENTOSBANCOS] (
    [id] int IDENTITY(1,1) NOT NULL,
    [fecha] datetime NULL,
    [mes] varchar(6) NULL,
    [banco] varchar(2) NULL,
    [entrada] decimal(18,2) NULL,
    [salida] decimal(18,2) NULL,
    [descripcion] varchar(4000) NULL,
    [documento] varchar(12) NULL,
    CONSTRAINT [PK_TBLMOVIMIENTOSBANCOS] PRIMARY KEY ([id])
)
GO

-- TBLMOVIMIENTOSPRODUCCION (_TBLMOVIMIENTOSPRODUCCION)
CREATE TABLE [TBLMOVIMIENTOSPRODUCCION] (
    [BODEGA] varchar(3) NOT NULL,
    [MES] varchar(6) NOT NULL,
    [CCOSTOS] varchar(20) NOT NULL,
    [REFERENCIA] varchar(20) NOT NULL,
    [LOTE] varchar(20) NOT NULL,
    [ROLLO] varchar(4000) NOT NULL,
    [SALDOINICIAL] decimal(18,2) NULL,
    [VENTAS] decimal(18,2) NULL,
    [COMPRAS] decimal(18,2) NULL,
    [ENTRADASESPECIALES] decimal(18,2) NULL,
    [SALIDASESPECIALES] decimal(18,2) NULL,
    CONSTRAINT [PK_TBLMOVIMIENTOSPRODUCCION] PRIMARY KEY ([BODEGA], [MES], [CCOSTOS], [REFERENCIA], [LOTE], [ROLLO])
)
GO

-- TBLPROCESOSPRODUCCION (_TBLPROCESOSPRODUCCION)
CREATE TABLE [TBLPROCESOSPRODUCCION] (
    [CODIGO] varchar(3) NOT NULL,
    [NOMBRE] varchar(30) NULL,
    [ORDEN] int NULL,
    [BODEGA] varchar(3) NULL,
    CONSTRAINT [PK_TBLPROCESOSPRODUCCION] PRIMARY KEY ([CODIGO])
)
GO

-- TBLPRODUCTOSN (_TBLPRODUCTOSN)
CREATE TABLE [TBLPRODUCTOSN] (
    [REFERENCIA] varchar(20) NOT NULL,
    [NOMBRE] varchar(70) NULL,
    [TIPO] int NULL,
    [SUBGRUPO] varchar(6) NULL,
    [UNIDADMEDIDA] varchar(10) NULL,
    [REFERENCIAPROVEEDOR] varchar(20) NULL,
    [STOCKMAXIMO] decimal(18,2) NULL,
    [STOCKMINIMO] decimal(18,2) NULL,
    [PRECIOBASE] decimal(18,2) NULL,
    [PRECIOVENTA1] decimal(18,2) NULL,
    [PRECIOVENTA2] decimal(18,2) NULL,
    [PRECIOVENTA3] decimal(18,2) NULL,
    [UBICACION] varchar(10) NULL,
    [NUEVOPBV] decimal(18,2) NULL,
    [FECHAPBV] datetime NULL,
    [GRUPO] varchar(6) NULL,
    [DEPARTAMENTO] varchar(6) NULL,
    [CCOSTOS] varchar(20) NULL,
    [REFERENCIABASE] varchar(20) NULL,
    [EQUIVALENCIABASE] decimal(18,2) NULL,
    [NORMAIFI] varchar(30) NULL,
    [CODIGOBARRAS] varchar(20) NULL,
    [BODEGA] varchar(3) NULL,
    [ENSAMBLADO] int NULL,
    [TIPOCOSTEO] int NULL,
    [FACTOR] decimal(18,2) NULL,
    [COLOR] varchar(3) NULL,
    [SKU] varchar(20) NULL,
    [COLECCION] varchar(4000) NULL,
    [TALLAS] varchar(4000) NULL,
    [ESTAMPADO] varchar(4000) NULL,
    [FORNITURA] varchar(4000) NULL,
    [BORDADO] varchar(4000) NULL,
    [HILO] varchar(4000) NULL,
    [FOTO] varchar(4000) NULL,
    [DIBUJOPLANO] varchar(4000) NULL,
    [OBSERVACIONES] varchar(4000) NULL,
    [LINEA] varchar(20) NULL,
    [PONDERADO] int NULL,
    CONSTRAINT [PK_TBLPRODUCTOSN] PRIMARY KEY ([REFERENCIA])
)
GO

-- TBLPROVEEDORESN (_TBLPROVEEDORESN)
CREATE TABLE [TBLPROVEEDORESN] (
    [NIT] varchar(20) NOT NULL,
    [RAZONSOCIAL] varchar(60) NULL,
    CONSTRAINT [PK_TBLPROVEEDORESN] PRIMARY KEY ([NIT])
)
GO

-- TBLPUCCLASES (_TBLPUCCLASES)
CREATE TABLE [TBLPUCCLASES] (
    [CODIGO] char(1) NOT NULL,
    [NOMBRE] char(4000) NULL,
    CONSTRAINT [PK_TBLPUCCLASES] PRIMARY KEY ([CODIGO])
)
GO

-- TBLPUCCUENTAS (_TBLPUCCUENTAS)
CREATE TABLE [TBLPUCCUENTAS] (
    [CODIGO] char(4) NOT NULL,
    [NOMBRE] char(4000) NULL,
    CONSTRAINT [PK_TBLPUCCUENTAS] PRIMARY KEY ([CODIGO])
)
GO

-- TBLPUCGRUPOS (_TBLPUCGRUPOS)
CREATE TABLE [TBLPUCGRUPOS] (
    [CODIGO] char(2) NOT NULL,
    [NOMBRE] char(4000) NULL,
    CONSTRAINT [PK_TBLPUCGRUPOS] PRIMARY KEY ([CODIGO])
)
GO

-- TBLPUCSUBCUENTAS (_TBLPUCSUBCUENTAS)
CREATE TABLE [TBLPUCSUBCUENTAS] (
    [CODIGO] char(6) NOT NULL,
    [NOMBRE] char(4000) NULL,
    CONSTRAINT [PK_TBLPUCSUBCUENTAS] PRIMARY KEY ([CODIGO])
)
GO

-- TBLRETENCIONICA (_TBLRETENCIONICA)
CREATE TABLE [TBLRETENCIONICA] (
    [CODIGO] varchar(3) NOT NULL,
    [NOMBRE] varchar(30) NULL,
    [PORCENTAJE] decimal(18,2) NULL,
    CONSTRAINT [PK_TBLRETENCIONICA] PRIMARY KEY ([CODIGO])
)
GO

-- TBLSALIDASESPECIALES (_TBLSALIDASESPECIALES)
CREATE TABLE [TBLSALIDASESPECIALES] (
    [NUMERO] varchar(12) NOT NULL,
    [MES] char(6) NULL,
    [ANULADO] int NULL,
    [FECHA] datetime NULL,
    [OBSERVACIONES] varchar(80) NULL,
    [BODEGA] char(3) NULL,
    [ESPERA] int NULL,
    [CUENTADEBITO] varchar(20) NULL,
    [CUENTACREDITO] varchar(20) NULL,
    [VALOR] decimal(18,2) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [PLANPRODUCCION] decimal(18,2) NULL,
    [PUESTOTRABAJO] char(6) NULL,
    [IDORDENP] char(10) NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] char(3) NULL,
    [CLIENTE] varchar(20) NULL,
    [VENDEDOR] varchar(4) NULL,
    [DOCUMENTO] char(12) NULL,
    CONSTRAINT [PK_TBLSALIDASESPECIALES] PRIMARY KEY ([NUMERO])
)
GO

-- TBLSEXOS (_TBLSEXOS)
CREATE TABLE [TBLSEXOS] (
    [CODIGO] varchar(1) NOT NULL,
    [NOMBRE] varchar(50) NULL,
    CONSTRAINT [PK_TBLSEXOS] PRIMARY KEY ([CODIGO])
)
GO

-- TBLSUBGRUPOS (_TBLSUBGRUPOS)
CREATE TABLE [TBLSUBGRUPOS] (
    [CODIGO] varchar(6) NOT NULL,
    [NOMBRE] varchar(30) NULL,
    CONSTRAINT [PK_TBLSUBGRUPOS] PRIMARY KEY ([CODIGO])
)
GO

-- TBLTARIFASIVA (_TBLTARIFASIVA)
CREATE TABLE [TBLTARIFASIVA] (
    [CODIGO] varchar(1) NOT NULL,
    [NOMBRE] varchar(30) NULL,
    CONSTRAINT [PK_TBLTARIFASIVA] PRIMARY KEY ([CODIGO])
)
GO

-- TBLTERMINALES (_TBLTERMINALES)
CREATE TABLE [TBLTERMINALES] (
    [CODIGO] varchar(3) NOT NULL,
    [NOMBRE] varchar(4000) NULL,
    [LOCALIDADDANE] varchar(5) NULL,
    [BODEGA] varchar(3) NULL,
    [CONSECUTIVO] varchar(3) NULL,
    CONSTRAINT [PK_TBLTERMINALES] PRIMARY KEY ([CODIGO])
)
GO

-- TBLVENDEDORESN (_TBLVENDEDORESN)
CREATE TABLE [TBLVENDEDORESN] (
    [CODIGO] varchar(4) NOT NULL,
    [NOMBRE] varchar(30) NULL,
    [CEDULA] varchar(11) NULL,
    [FECHAINGRESO] datetime NULL,
    [COMISION] decimal(18,2) NULL,
    [RECAUDO0] decimal(18,2) NULL,
    [RECAUDO30] decimal(18,2) NULL,
    [RECAUDO60] decimal(18,2) NULL,
    [RECAUDO90] decimal(18,2) NULL,
    [EMAIL] varchar(20) NULL,
    [DIRECCION] varchar(30) NULL,
    [TELEFONOS] varchar(16) NULL,
    [CELULAR] varchar(12) NULL,
    [BIPPER] varchar(16) NULL,
    [CARGO] varchar(40) NULL,
    [LOCALIZACION] varchar(5) NULL,
    [CLASIFICACION] varchar(5) NULL,
    [PERSONA] varchar(5) NULL,
    [FECHANACIMIENTO] datetime NULL,
    [SEXO] varchar(1) NULL,
    [CATEGORIA] varchar(5) NULL,
    CONSTRAINT [PK_TBLVENDEDORESN] PRIMARY KEY ([CODIGO])
)
GO

-- TBLZONAS (_TBLZONAS)
CREATE TABLE [TBLZONAS] (
    [CODIGO] varchar(3) NOT NULL,
    [NOMBRE] varchar(30) NULL,
    [CODIGOLOCALIDAD] varchar(8) NULL,
    CONSTRAINT [PK_TBLZONAS] PRIMARY KEY ([CODIGO])
)
GO

-- TBLZONASRESTAURANTES (_TBLZONASRESTAURANTES)
CREATE TABLE [TBLZONASRESTAURANTES] (
    [CODIGO] varchar(6) NOT NULL,
    [NOMBRE] varchar(30) NULL,
    [ORDEN] int NULL,
    CONSTRAINT [PK_TBLZONASRESTAURANTES] PRIMARY KEY ([CODIGO])
)
GO

-- TiposAcciones (_TiposAcciones)
CREATE TABLE [TiposAcciones] (
    [Codigo] varchar(4) NOT NULL,
    [Nombre] varchar(4000) NULL,
    CONSTRAINT [PK_TiposAcciones] PRIMARY KEY ([Codigo])
)
GO

-- TiposArchivos (_TiposArchivos)
CREATE TABLE [TiposArchivos] (
    [Codigo] varchar(4) NOT NULL,
    [Nombre] varchar(4000) NULL,
    CONSTRAINT [PK_TiposArchivos] PRIMARY KEY ([Codigo])
)
GO

-- TiposCausas (_TiposCausas)
CREATE TABLE [TiposCausas] (
    [Codigo] varchar(4) NOT NULL,
    [Nombre] varchar(4000) NULL,
    CONSTRAINT [PK_TiposCausas] PRIMARY KEY ([Codigo])
)
GO

-- TPVAsignadas (_TPVAsignadas)
CREATE TABLE [TPVAsignadas] (
    [Usuario] nvarchar(256) NOT NULL,
    [Terminal] varchar(3) NOT NULL,
    CONSTRAINT [PK_TPVAsignadas] PRIMARY KEY ([Usuario], [Terminal])
)
GO

-- traslados1_2000 (_traslados1_2000)
CREATE TABLE [traslados1_2000] (
    [numero] char(12) NOT NULL,
    [mes] char(6) NULL,
    [anulado] int NULL,
    [fecha] datetime NULL,
    [bodegahacia] char(3) NULL,
    [observaciones] varchar(80) NULL,
    [bodega] char(3) NULL,
    [FECHACREACION] datetime NULL,
    [CLAVEUSUARIO] char(8) NULL,
    [TRASLADO_PYG] int NULL,
    [NIT] char(11) NULL,
    [ESPERA] int NULL,
    [NUM_DOC_ESPERA] varchar(12) NULL,
    [ZONA] char(3) NULL,
    [VALOR] decimal(18,2) NULL,
    [DOCUMENTO] char(12) NULL,
    CONSTRAINT [PK_traslados1_2000] PRIMARY KEY ([numero])
)
GO

-- traslados2_2000 (_traslados2_2000)
CREATE TABLE [traslados2_2000] (
    [Id] int IDENTITY(1,1) NOT NULL,
    [Numero] char(12) NULL,
    [Referencia] char(20) NULL,
    [Descripcion] varchar(40) NULL,
    [Valor] decimal(18,2) NULL,
    [Cantidad] decimal(18,2) NULL,
    [Descuento] decimal(18,2) NULL,
    [Tarifaiva] decimal(18,2) NULL,
    [Ensamblado] int NULL,
    [Anulado] int NULL,
    [Ccostos] char(20) NULL,
    [UNIDADMEDIDA] char(15) NULL,
    CONSTRAINT [PK_traslados2_2000] PRIMARY KEY ([Id])
)
GO

-- VerificacionConductorEstañado (_VerificacionConductorEstañado)
CREATE TABLE [VerificacionConductorEstañado] (
    [Consecutivo] int IDENTITY(1,1) NOT NULL,
    [Fecha] datetime NULL,
    [Reviso] varchar(20) NULL,
    [Aprobo] varchar(20) NULL,
    [MuestraVerificar] varchar(20) NULL,
    CONSTRAINT [PK_VerificacionConductorEstañado] PRIMARY KEY ([Consecutivo])
)
GO

-- proc_AccionesPreventivasCorrectivasLoadAll: LoadAll of AccionesPreventivasCorrectivas (_AccionesPreventivasCorrectivas)
CREATE PROCEDURE [proc_AccionesPreventivasCorrectivasLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [TipoAccion], [ProblemaReal], [TipoCausa], [ExplicacionCausa], [Correccion], [AccionCorrectivaPreventiva], [Empleado], [FechaEjecucion], [Observacion], [Eficaz]
    FROM [AccionesPreventivasCorrectivas]
END
GO

-- proc_AccionesPreventivasCorrectivasLoadByPrimaryKey: LoadByPrimaryKey of AccionesPreventivasCorrectivas (_AccionesPreventivasCorrectivas)
CREATE PROCEDURE [proc_AccionesPreventivasCorrectivasLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [TipoAccion], [ProblemaReal], [TipoCausa], [ExplicacionCausa], [Correccion], [AccionCorrectivaPreventiva], [Empleado], [FechaEjecucion], [Observacion], [Eficaz]
    FROM [AccionesPreventivasCorrectivas]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_AccionesPreventivasCorrectivasInsert: Insert of AccionesPreventivasCorrectivas (_AccionesPreventivasCorrectivas)
CREATE PROCEDURE [proc_AccionesPreventivasCorrectivasInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime,
    @TipoAccion varchar(4),
    @ProblemaReal varchar(4000),
    @TipoCausa varchar(4),
    @ExplicacionCausa varchar(4000),
    @Correccion varchar(4000),
    @AccionCorrectivaPreventiva varchar(4000),
    @Empleado varchar(20),
    @FechaEjecucion datetime,
    @Observacion varchar(4000),
    @Eficaz int
)
AS
BEGIN
    INSERT INTO [AccionesPreventivasCorrectivas] ([Fecha], [TipoAccion], [ProblemaReal], [TipoCausa], [ExplicacionCausa], [Correccion], [AccionCorrectivaPreventiva], [Empleado], [FechaEjecucion], [Observacion], [Eficaz])
    VALUES (@Fecha, @TipoAccion, @ProblemaReal, @TipoCausa, @ExplicacionCausa, @Correccion, @AccionCorrectivaPreventiva, @Empleado, @FechaEjecucion, @Observacion, @Eficaz)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_AccionesPreventivasCorrectivasUpdate: Update of AccionesPreventivasCorrectivas (_AccionesPreventivasCorrectivas)
CREATE PROCEDURE [proc_AccionesPreventivasCorrectivasUpdate]
(
    @Consecutivo int,
    @Fecha datetime,
    @TipoAccion varchar(4),
    @ProblemaReal varchar(4000),
    @TipoCausa varchar(4),
    @ExplicacionCausa varchar(4000),
    @Correccion varchar(4000),
    @AccionCorrectivaPreventiva varchar(4000),
    @Empleado varchar(20),
    @FechaEjecucion datetime,
    @Observacion varchar(4000),
    @Eficaz int
)
AS
BEGIN
    UPDATE [AccionesPreventivasCorrectivas]
    SET [Fecha] = @Fecha,
        [TipoAccion] = @TipoAccion,
        [ProblemaReal] = @ProblemaReal,
        [TipoCausa] = @TipoCausa,
        [ExplicacionCausa] = @ExplicacionCausa,
        [Correccion] = @Correccion,
        [AccionCorrectivaPreventiva] = @AccionCorrectivaPreventiva,
        [Empleado] = @Empleado,
        [FechaEjecucion] = @FechaEjecucion,
        [Observacion] = @Observacion,
        [Eficaz] = @Eficaz
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_AccionesPreventivasCorrectivasDelete: Delete of AccionesPreventivasCorrectivas (_AccionesPreventivasCorrectivas)
CREATE PROCEDURE [proc_AccionesPreventivasCorrectivasDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [AccionesPreventivasCorrectivas]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_CaracteristicasCableLoadAll: LoadAll of CaracteristicasCable (_CaracteristicasCable)
CREATE PROCEDURE [proc_CaracteristicasCableLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Referencia], [Descripcion], [Elemento], [Caracteristica]
    FROM [CaracteristicasCable]
END
GO

-- proc_CaracteristicasCableLoadByPrimaryKey: LoadByPrimaryKey of CaracteristicasCable (_CaracteristicasCable)
CREATE PROCEDURE [proc_CaracteristicasCableLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Referencia], [Descripcion], [Elemento], [Caracteristica]
    FROM [CaracteristicasCable]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_CaracteristicasCableInsert: Insert of CaracteristicasCable (_CaracteristicasCable)
CREATE PROCEDURE [proc_CaracteristicasCableInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime,
    @Referencia varchar(20),
    @Descripcion varchar(4000),
    @Elemento varchar(4000),
    @Caracteristica varchar(4000)
)
AS
BEGIN
    INSERT INTO [CaracteristicasCable] ([Fecha], [Referencia], [Descripcion], [Elemento], [Caracteristica])
    VALUES (@Fecha, @Referencia, @Descripcion, @Elemento, @Caracteristica)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_CaracteristicasCableUpdate: Update of CaracteristicasCable (_CaracteristicasCable)
CREATE PROCEDURE [proc_CaracteristicasCableUpdate]
(
    @Consecutivo int,
    @Fecha datetime,
    @Referencia varchar(20),
    @Descripcion varchar(4000),
    @Elemento varchar(4000),
    @Caracteristica varchar(4000)
)
AS
BEGIN
    UPDATE [CaracteristicasCable]
    SET [Fecha] = @Fecha,
        [Referencia] = @Referencia,
        [Descripcion] = @Descripcion,
        [Elemento] = @Elemento,
        [Caracteristica] = @Caracteristica
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_CaracteristicasCableDelete: Delete of CaracteristicasCable (_CaracteristicasCable)
CREATE PROCEDURE [proc_CaracteristicasCableDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [CaracteristicasCable]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_CaracteristicasPolicarbonatoLoadAll: LoadAll of CaracteristicasPolicarbonato (_CaracteristicasPolicarbonato)
CREATE PROCEDURE [proc_CaracteristicasPolicarbonatoLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Referencia], [Descripcion], [Elemento], [Caracteristica]
    FROM [CaracteristicasPolicarbonato]
END
GO

-- proc_CaracteristicasPolicarbonatoLoadByPrimaryKey: LoadByPrimaryKey of CaracteristicasPolicarbonato (_CaracteristicasPolicarbonato)
CREATE PROCEDURE [proc_CaracteristicasPolicarbonatoLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Referencia], [Descripcion], [Elemento], [Caracteristica]
    FROM [CaracteristicasPolicarbonato]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_CaracteristicasPolicarbonatoInsert: Insert of CaracteristicasPolicarbonato (_CaracteristicasPolicarbonato)
CREATE PROCEDURE [proc_CaracteristicasPolicarbonatoInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime,
    @Referencia varchar(20),
    @Descripcion varchar(4000),
    @Elemento varchar(4000),
    @Caracteristica varchar(4000)
)
AS
BEGIN
    INSERT INTO [CaracteristicasPolicarbonato] ([Fecha], [Referencia], [Descripcion], [Elemento], [Caracteristica])
    VALUES (@Fecha, @Referencia, @Descripcion, @Elemento, @Caracteristica)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_CaracteristicasPolicarbonatoUpdate: Update of CaracteristicasPolicarbonato (_CaracteristicasPolicarbonato)
CREATE PROCEDURE [proc_CaracteristicasPolicarbonatoUpdate]
(
    @Consecutivo int,
    @Fecha datetime,
    @Referencia varchar(20),
    @Descripcion varchar(4000),
    @Elemento varchar(4000),
    @Caracteristica varchar(4000)
)
AS
BEGIN
    UPDATE [CaracteristicasPolicarbonato]
    SET [Fecha] = @Fecha,
        [Referencia] = @Referencia,
        [Descripcion] = @Descripcion,
        [Elemento] = @Elemento,
        [Caracteristica] = @Caracteristica
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_CaracteristicasPolicarbonatoDelete: Delete of CaracteristicasPolicarbonato (_CaracteristicasPolicarbonato)
CREATE PROCEDURE [proc_CaracteristicasPolicarbonatoDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [CaracteristicasPolicarbonato]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_cierrescajaLoadAll: LoadAll of cierrescaja (_cierrescaja)
CREATE PROCEDURE [proc_cierrescajaLoadAll]
AS
BEGIN
    SELECT [Id], [terminal], [inicial], [fecha_inicial], [final], [fecha_final], [usuario], [vendedor], [valor_base]
    FROM [cierrescaja]
END
GO

-- proc_cierrescajaLoadByPrimaryKey: LoadByPrimaryKey of cierrescaja (_cierrescaja)
CREATE PROCEDURE [proc_cierrescajaLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [terminal], [inicial], [fecha_inicial], [final], [fecha_final], [usuario], [vendedor], [valor_base]
    FROM [cierrescaja]
    WHERE [Id] = @Id
END
GO

-- proc_cierrescajaInsert: Insert of cierrescaja (_cierrescaja)
CREATE PROCEDURE [proc_cierrescajaInsert]
(
    @Id int OUTPUT,
    @Terminal char(4),
    @Inicial char(12),
    @Fecha_inicial datetime,
    @Final char(12),
    @Fecha_final datetime,
    @Usuario varchar(50),
    @Vendedor char(4),
    @Valor_base decimal(18,2)
)
AS
BEGIN
    INSERT INTO [cierrescaja] ([terminal], [inicial], [fecha_inicial], [final], [fecha_final], [usuario], [vendedor], [valor_base])
    VALUES (@Terminal, @Inicial, @Fecha_inicial, @Final, @Fecha_final, @Usuario, @Vendedor, @Valor_base)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_cierrescajaUpdate: Update of cierrescaja (_cierrescaja)
CREATE PROCEDURE [proc_cierrescajaUpdate]
(
    @Id int,
    @Terminal char(4),
    @Inicial char(12),
    @Fecha_inicial datetime,
    @Final char(12),
    @Fecha_final datetime,
    @Usuario varchar(50),
    @Vendedor char(4),
    @Valor_base decimal(18,2)
)
AS
BEGIN
    UPDATE [cierrescaja]
    SET [terminal] = @Terminal,
        [inicial] = @Inicial,
        [fecha_inicial] = @Fecha_inicial,
        [final] = @Final,
        [fecha_final] = @Fecha_final,
        [usuario] = @Usuario,
        [vendedor] = @Vendedor,
        [valor_base] = @Valor_base
    WHERE [Id] = @Id
END
GO

-- proc_cierrescajaDelete: Delete of cierrescaja (_cierrescaja)
CREATE PROCEDURE [proc_cierrescajaDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [cierrescaja]
    WHERE [Id] = @Id
END
GO

-- proc_CodigosOperacionesLoadAll: LoadAll of CodigosOperaciones (_CodigosOperaciones)
CREATE PROCEDURE [proc_CodigosOperacionesLoadAll]
AS
BEGIN
    SELECT [Codigo], [Nombre]
    FROM [CodigosOperaciones]
END
GO

-- proc_CodigosOperacionesLoadByPrimaryKey: LoadByPrimaryKey of CodigosOperaciones (_CodigosOperaciones)
CREATE PROCEDURE [proc_CodigosOperacionesLoadByPrimaryKey]
(
    @Codigo varchar(3)
)
AS
BEGIN
    SELECT [Codigo], [Nombre]
    FROM [CodigosOperaciones]
    WHERE [Codigo] = @Codigo
END
GO

-- proc_CodigosOperacionesInsert: Insert of CodigosOperaciones (_CodigosOperaciones)
CREATE PROCEDURE [proc_CodigosOperacionesInsert]
(
    @Codigo varchar(3),
    @Nombre varchar(5000)
)
AS
BEGIN
    INSERT INTO [CodigosOperaciones] ([Codigo], [Nombre])
    VALUES (@Codigo, @Nombre)
END
GO

-- proc_CodigosOperacionesUpdate: Update of CodigosOperaciones (_CodigosOperaciones)
CREATE PROCEDURE [proc_CodigosOperacionesUpdate]
(
    @Codigo varchar(3),
    @Nombre varchar(5000)
)
AS
BEGIN
    UPDATE [CodigosOperaciones]
    SET [Nombre] = @Nombre
    WHERE [Codigo] = @Codigo
END
GO

-- proc_CodigosOperacionesDelete: Delete of CodigosOperaciones (_CodigosOperaciones)
CREATE PROCEDURE [proc_CodigosOperacionesDelete]
(
    @Codigo varchar(3)
)
AS
BEGIN
    DELETE FROM [CodigosOperaciones]
    WHERE [Codigo] = @Codigo
END
GO

-- proc_compras1_2000LoadAll: LoadAll of compras1_2000 (_compras1_2000)
CREATE PROCEDURE [proc_compras1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [espera], [mes], [anulado], [fecha], [vencimiento], [factura], [nit], [bodega], [valor], [descuento], [iva], [codigoretencion], [retefuente], [anticipoiva], [retencionica], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [RETENCIONIVA], [BASEIVA], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA]
    FROM [compras1_2000]
END
GO

-- proc_compras1_2000LoadByPrimaryKey: LoadByPrimaryKey of compras1_2000 (_compras1_2000)
CREATE PROCEDURE [proc_compras1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [espera], [mes], [anulado], [fecha], [vencimiento], [factura], [nit], [bodega], [valor], [descuento], [iva], [codigoretencion], [retefuente], [anticipoiva], [retencionica], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [RETENCIONIVA], [BASEIVA], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA]
    FROM [compras1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_compras1_2000Insert: Insert of compras1_2000 (_compras1_2000)
CREATE PROCEDURE [proc_compras1_2000Insert]
(
    @Numero char(12),
    @Espera int,
    @Mes char(6),
    @Anulado int,
    @Fecha datetime,
    @Vencimiento datetime,
    @Factura char(12),
    @Nit char(20),
    @Bodega char(3),
    @Valor decimal(18,2),
    @Descuento decimal(18,2),
    @Iva decimal(18,2),
    @Codigoretencion char(2),
    @Retefuente decimal(18,2),
    @Anticipoiva decimal(18,2),
    @Retencionica decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @RETENCIONIVA decimal(18,2),
    @BASEIVA decimal(18,2),
    @DOCUMENTO char(12),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    INSERT INTO [compras1_2000] ([numero], [espera], [mes], [anulado], [fecha], [vencimiento], [factura], [nit], [bodega], [valor], [descuento], [iva], [codigoretencion], [retefuente], [anticipoiva], [retencionica], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [RETENCIONIVA], [BASEIVA], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA])
    VALUES (@Numero, @Espera, @Mes, @Anulado, @Fecha, @Vencimiento, @Factura, @Nit, @Bodega, @Valor, @Descuento, @Iva, @Codigoretencion, @Retefuente, @Anticipoiva, @Retencionica, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @RETENCIONIVA, @BASEIVA, @DOCUMENTO, @NUM_DOC_ESPERA, @ZONA)
END
GO

-- proc_compras1_2000Update: Update of compras1_2000 (_compras1_2000)
CREATE PROCEDURE [proc_compras1_2000Update]
(
    @Numero char(12),
    @Espera int,
    @Mes char(6),
    @Anulado int,
    @Fecha datetime,
    @Vencimiento datetime,
    @Factura char(12),
    @Nit char(20),
    @Bodega char(3),
    @Valor decimal(18,2),
    @Descuento decimal(18,2),
    @Iva decimal(18,2),
    @Codigoretencion char(2),
    @Retefuente decimal(18,2),
    @Anticipoiva decimal(18,2),
    @Retencionica decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @RETENCIONIVA decimal(18,2),
    @BASEIVA decimal(18,2),
    @DOCUMENTO char(12),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    UPDATE [compras1_2000]
    SET [espera] = @Espera,
        [mes] = @Mes,
        [anulado] = @Anulado,
        [fecha] = @Fecha,
        [vencimiento] = @Vencimiento,
        [factura] = @Factura,
        [nit] = @Nit,
        [bodega] = @Bodega,
        [valor] = @Valor,
        [descuento] = @Descuento,
        [iva] = @Iva,
        [codigoretencion] = @Codigoretencion,
        [retefuente] = @Retefuente,
        [anticipoiva] = @Anticipoiva,
        [retencionica] = @Retencionica,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [RETENCIONIVA] = @RETENCIONIVA,
        [BASEIVA] = @BASEIVA,
        [DOCUMENTO] = @DOCUMENTO,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA
    WHERE [numero] = @Numero
END
GO

-- proc_compras1_2000Delete: Delete of compras1_2000 (_compras1_2000)
CREATE PROCEDURE [proc_compras1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [compras1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_compras2_2000LoadAll: LoadAll of compras2_2000 (_compras2_2000)
CREATE PROCEDURE [proc_compras2_2000LoadAll]
AS
BEGIN
    SELECT [id], [anulado], [numero], [referencia], [descripcion], [valor], [cantidad], [descuento], [tarifaiva], [numeropedido], [numeroentrada], [ccostos], [UNIDADMEDIDA], [ENSAMBLADO]
    FROM [compras2_2000]
END
GO

-- proc_compras2_2000LoadByPrimaryKey: LoadByPrimaryKey of compras2_2000 (_compras2_2000)
CREATE PROCEDURE [proc_compras2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [id], [anulado], [numero], [referencia], [descripcion], [valor], [cantidad], [descuento], [tarifaiva], [numeropedido], [numeroentrada], [ccostos], [UNIDADMEDIDA], [ENSAMBLADO]
    FROM [compras2_2000]
    WHERE [id] = @Id
END
GO

-- proc_compras2_2000Insert: Insert of compras2_2000 (_compras2_2000)
CREATE PROCEDURE [proc_compras2_2000Insert]
(
    @Id int OUTPUT,
    @Anulado int,
    @Numero char(12),
    @Referencia char(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Descuento decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Numeropedido varchar(12),
    @Numeroentrada varchar(12),
    @Ccostos varchar(20),
    @UNIDADMEDIDA char(15),
    @ENSAMBLADO int
)
AS
BEGIN
    INSERT INTO [compras2_2000] ([anulado], [numero], [referencia], [descripcion], [valor], [cantidad], [descuento], [tarifaiva], [numeropedido], [numeroentrada], [ccostos], [UNIDADMEDIDA], [ENSAMBLADO])
    VALUES (@Anulado, @Numero, @Referencia, @Descripcion, @Valor, @Cantidad, @Descuento, @Tarifaiva, @Numeropedido, @Numeroentrada, @Ccostos, @UNIDADMEDIDA, @ENSAMBLADO)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_compras2_2000Update: Update of compras2_2000 (_compras2_2000)
CREATE PROCEDURE [proc_compras2_2000Update]
(
    @Id int,
    @Anulado int,
    @Numero char(12),
    @Referencia char(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Descuento decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Numeropedido varchar(12),
    @Numeroentrada varchar(12),
    @Ccostos varchar(20),
    @UNIDADMEDIDA char(15),
    @ENSAMBLADO int
)
AS
BEGIN
    UPDATE [compras2_2000]
    SET [anulado] = @Anulado,
        [numero] = @Numero,
        [referencia] = @Referencia,
        [descripcion] = @Descripcion,
        [valor] = @Valor,
        [cantidad] = @Cantidad,
        [descuento] = @Descuento,
        [tarifaiva] = @Tarifaiva,
        [numeropedido] = @Numeropedido,
        [numeroentrada] = @Numeroentrada,
        [ccostos] = @Ccostos,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [ENSAMBLADO] = @ENSAMBLADO
    WHERE [id] = @Id
END
GO

-- proc_compras2_2000Delete: Delete of compras2_2000 (_compras2_2000)
CREATE PROCEDURE [proc_compras2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [compras2_2000]
    WHERE [id] = @Id
END
GO

-- proc_ConfigPlanCreditoLoadAll: LoadAll of ConfigPlanCredito (_ConfigPlanCredito)
CREATE PROCEDURE [proc_ConfigPlanCreditoLoadAll]
AS
BEGIN
    SELECT [Codigo], [Nombre], [Interes], [InteresMora], [CuentaBanco], [CuentaContable], [Vendedor], [Meses]
    FROM [ConfigPlanCredito]
END
GO

-- proc_ConfigPlanCreditoLoadByPrimaryKey: LoadByPrimaryKey of ConfigPlanCredito (_ConfigPlanCredito)
CREATE PROCEDURE [proc_ConfigPlanCreditoLoadByPrimaryKey]
(
    @Codigo varchar(2)
)
AS
BEGIN
    SELECT [Codigo], [Nombre], [Interes], [InteresMora], [CuentaBanco], [CuentaContable], [Vendedor], [Meses]
    FROM [ConfigPlanCredito]
    WHERE [Codigo] = @Codigo
END
GO

-- proc_ConfigPlanCreditoInsert: Insert of ConfigPlanCredito (_ConfigPlanCredito)
CREATE PROCEDURE [proc_ConfigPlanCreditoInsert]
(
    @Codigo varchar(2),
    @Nombre varchar(255),
    @Interes decimal(18,2),
    @InteresMora decimal(18,2),
    @CuentaBanco char(20),
    @CuentaContable char(20),
    @Vendedor char(4),
    @Meses decimal(18,2)
)
AS
BEGIN
    INSERT INTO [ConfigPlanCredito] ([Codigo], [Nombre], [Interes], [InteresMora], [CuentaBanco], [CuentaContable], [Vendedor], [Meses])
    VALUES (@Codigo, @Nombre, @Interes, @InteresMora, @CuentaBanco, @CuentaContable, @Vendedor, @Meses)
END
GO

-- proc_ConfigPlanCreditoUpdate: Update of ConfigPlanCredito (_ConfigPlanCredito)
CREATE PROCEDURE [proc_ConfigPlanCreditoUpdate]
(
    @Codigo varchar(2),
    @Nombre varchar(255),
    @Interes decimal(18,2),
    @InteresMora decimal(18,2),
    @CuentaBanco char(20),
    @CuentaContable char(20),
    @Vendedor char(4),
    @Meses decimal(18,2)
)
AS
BEGIN
    UPDATE [ConfigPlanCredito]
    SET [Nombre] = @Nombre,
        [Interes] = @Interes,
        [InteresMora] = @InteresMora,
        [CuentaBanco] = @CuentaBanco,
        [CuentaContable] = @CuentaContable,
        [Vendedor] = @Vendedor,
        [Meses] = @Meses
    WHERE [Codigo] = @Codigo
END
GO

-- proc_ConfigPlanCreditoDelete: Delete of ConfigPlanCredito (_ConfigPlanCredito)
CREATE PROCEDURE [proc_ConfigPlanCreditoDelete]
(
    @Codigo varchar(2)
)
AS
BEGIN
    DELETE FROM [ConfigPlanCredito]
    WHERE [Codigo] = @Codigo
END
GO

-- proc_ConfigPlanSepareLoadAll: LoadAll of ConfigPlanSepare (_ConfigPlanSepare)
CREATE PROCEDURE [proc_ConfigPlanSepareLoadAll]
AS
BEGIN
    SELECT [Id], [CuentaBanco], [CuentaContable], [Vendedor]
    FROM [ConfigPlanSepare]
END
GO

-- proc_ConfigPlanSepareLoadByPrimaryKey: LoadByPrimaryKey of ConfigPlanSepare (_ConfigPlanSepare)
CREATE PROCEDURE [proc_ConfigPlanSepareLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [CuentaBanco], [CuentaContable], [Vendedor]
    FROM [ConfigPlanSepare]
    WHERE [Id] = @Id
END
GO

-- proc_ConfigPlanSepareInsert: Insert of ConfigPlanSepare (_ConfigPlanSepare)
CREATE PROCEDURE [proc_ConfigPlanSepareInsert]
(
    @Id int,
    @CuentaBanco char(20),
    @CuentaContable char(20),
    @Vendedor char(4)
)
AS
BEGIN
    INSERT INTO [ConfigPlanSepare] ([Id], [CuentaBanco], [CuentaContable], [Vendedor])
    VALUES (@Id, @CuentaBanco, @CuentaContable, @Vendedor)
END
GO

-- proc_ConfigPlanSepareUpdate: Update of ConfigPlanSepare (_ConfigPlanSepare)
CREATE PROCEDURE [proc_ConfigPlanSepareUpdate]
(
    @Id int,
    @CuentaBanco char(20),
    @CuentaContable char(20),
    @Vendedor char(4)
)
AS
BEGIN
    UPDATE [ConfigPlanSepare]
    SET [CuentaBanco] = @CuentaBanco,
        [CuentaContable] = @CuentaContable,
        [Vendedor] = @Vendedor
    WHERE [Id] = @Id
END
GO

-- proc_ConfigPlanSepareDelete: Delete of ConfigPlanSepare (_ConfigPlanSepare)
CREATE PROCEDURE [proc_ConfigPlanSepareDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [ConfigPlanSepare]
    WHERE [Id] = @Id
END
GO

-- proc_ContactoFotoCeldaLoadAll: LoadAll of ContactoFotoCelda (_ContactoFotoCelda)
CREATE PROCEDURE [proc_ContactoFotoCeldaLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Reviso], [Aprobo], [UnidadesTroqueladas]
    FROM [ContactoFotoCelda]
END
GO

-- proc_ContactoFotoCeldaLoadByPrimaryKey: LoadByPrimaryKey of ContactoFotoCelda (_ContactoFotoCelda)
CREATE PROCEDURE [proc_ContactoFotoCeldaLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Reviso], [Aprobo], [UnidadesTroqueladas]
    FROM [ContactoFotoCelda]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_ContactoFotoCeldaInsert: Insert of ContactoFotoCelda (_ContactoFotoCelda)
CREATE PROCEDURE [proc_ContactoFotoCeldaInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime,
    @Reviso varchar(20),
    @Aprobo varchar(20),
    @UnidadesTroqueladas decimal(18,2)
)
AS
BEGIN
    INSERT INTO [ContactoFotoCelda] ([Fecha], [Reviso], [Aprobo], [UnidadesTroqueladas])
    VALUES (@Fecha, @Reviso, @Aprobo, @UnidadesTroqueladas)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_ContactoFotoCeldaUpdate: Update of ContactoFotoCelda (_ContactoFotoCelda)
CREATE PROCEDURE [proc_ContactoFotoCeldaUpdate]
(
    @Consecutivo int,
    @Fecha datetime,
    @Reviso varchar(20),
    @Aprobo varchar(20),
    @UnidadesTroqueladas decimal(18,2)
)
AS
BEGIN
    UPDATE [ContactoFotoCelda]
    SET [Fecha] = @Fecha,
        [Reviso] = @Reviso,
        [Aprobo] = @Aprobo,
        [UnidadesTroqueladas] = @UnidadesTroqueladas
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_ContactoFotoCeldaDelete: Delete of ContactoFotoCelda (_ContactoFotoCelda)
CREATE PROCEDURE [proc_ContactoFotoCeldaDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [ContactoFotoCelda]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_control10LoadAll: LoadAll of control10 (_control10)
CREATE PROCEDURE [proc_control10LoadAll]
AS
BEGIN
    SELECT [mes], [ano], [version], [anomescomienzo], [id]
    FROM [control10]
END
GO

-- proc_control10LoadByPrimaryKey: LoadByPrimaryKey of control10 (_control10)
CREATE PROCEDURE [proc_control10LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [mes], [ano], [version], [anomescomienzo], [id]
    FROM [control10]
    WHERE [id] = @Id
END
GO

-- proc_control10Insert: Insert of control10 (_control10)
CREATE PROCEDURE [proc_control10Insert]
(
    @Mes char(2),
    @Ano char(4),
    @Version varchar(10),
    @Anomescomienzo char(6),
    @Id int OUTPUT
)
AS
BEGIN
    INSERT INTO [control10] ([mes], [ano], [version], [anomescomienzo])
    VALUES (@Mes, @Ano, @Version, @Anomescomienzo)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_control10Update: Update of control10 (_control10)
CREATE PROCEDURE [proc_control10Update]
(
    @Mes char(2),
    @Ano char(4),
    @Version varchar(10),
    @Anomescomienzo char(6),
    @Id int
)
AS
BEGIN
    UPDATE [control10]
    SET [mes] = @Mes,
        [ano] = @Ano,
        [version] = @Version,
        [anomescomienzo] = @Anomescomienzo
    WHERE [id] = @Id
END
GO

-- proc_control10Delete: Delete of control10 (_control10)
CREATE PROCEDURE [proc_control10Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [control10]
    WHERE [id] = @Id
END
GO

-- proc_ControlDiarioOperariosLoadAll: LoadAll of ControlDiarioOperarios (_ControlDiarioOperarios)
CREATE PROCEDURE [proc_ControlDiarioOperariosLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha]
    FROM [ControlDiarioOperarios]
END
GO

-- proc_ControlDiarioOperariosLoadByPrimaryKey: LoadByPrimaryKey of ControlDiarioOperarios (_ControlDiarioOperarios)
CREATE PROCEDURE [proc_ControlDiarioOperariosLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha]
    FROM [ControlDiarioOperarios]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_ControlDiarioOperariosInsert: Insert of ControlDiarioOperarios (_ControlDiarioOperarios)
CREATE PROCEDURE [proc_ControlDiarioOperariosInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime
)
AS
BEGIN
    INSERT INTO [ControlDiarioOperarios] ([Fecha])
    VALUES (@Fecha)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_ControlDiarioOperariosUpdate: Update of ControlDiarioOperarios (_ControlDiarioOperarios)
CREATE PROCEDURE [proc_ControlDiarioOperariosUpdate]
(
    @Consecutivo int,
    @Fecha datetime
)
AS
BEGIN
    UPDATE [ControlDiarioOperarios]
    SET [Fecha] = @Fecha
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_ControlDiarioOperariosDelete: Delete of ControlDiarioOperarios (_ControlDiarioOperarios)
CREATE PROCEDURE [proc_ControlDiarioOperariosDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [ControlDiarioOperarios]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_ControlProcesoInyeccionLoadAll: LoadAll of ControlProcesoInyeccion (_ControlProcesoInyeccion)
CREATE PROCEDURE [proc_ControlProcesoInyeccionLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [FechaInicio], [FechaFinal], [NumeroOrden], [NumeroLotePolicarbonato], [Unidades], [Tipo], [Operario], [Reviso], [Aprobo], [Observaciones]
    FROM [ControlProcesoInyeccion]
END
GO

-- proc_ControlProcesoInyeccionLoadByPrimaryKey: LoadByPrimaryKey of ControlProcesoInyeccion (_ControlProcesoInyeccion)
CREATE PROCEDURE [proc_ControlProcesoInyeccionLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [FechaInicio], [FechaFinal], [NumeroOrden], [NumeroLotePolicarbonato], [Unidades], [Tipo], [Operario], [Reviso], [Aprobo], [Observaciones]
    FROM [ControlProcesoInyeccion]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_ControlProcesoInyeccionInsert: Insert of ControlProcesoInyeccion (_ControlProcesoInyeccion)
CREATE PROCEDURE [proc_ControlProcesoInyeccionInsert]
(
    @Consecutivo int OUTPUT,
    @FechaInicio datetime,
    @FechaFinal datetime,
    @NumeroOrden varchar(20),
    @NumeroLotePolicarbonato varchar(20),
    @Unidades decimal(18,2),
    @Tipo varchar(20),
    @Operario varchar(20),
    @Reviso varchar(20),
    @Aprobo varchar(20),
    @Observaciones varchar(4000)
)
AS
BEGIN
    INSERT INTO [ControlProcesoInyeccion] ([FechaInicio], [FechaFinal], [NumeroOrden], [NumeroLotePolicarbonato], [Unidades], [Tipo], [Operario], [Reviso], [Aprobo], [Observaciones])
    VALUES (@FechaInicio, @FechaFinal, @NumeroOrden, @NumeroLotePolicarbonato, @Unidades, @Tipo, @Operario, @Reviso, @Aprobo, @Observaciones)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_ControlProcesoInyeccionUpdate: Update of ControlProcesoInyeccion (_ControlProcesoInyeccion)
CREATE PROCEDURE [proc_ControlProcesoInyeccionUpdate]
(
    @Consecutivo int,
    @FechaInicio datetime,
    @FechaFinal datetime,
    @NumeroOrden varchar(20),
    @NumeroLotePolicarbonato varchar(20),
    @Unidades decimal(18,2),
    @Tipo varchar(20),
    @Operario varchar(20),
    @Reviso varchar(20),
    @Aprobo varchar(20),
    @Observaciones varchar(4000)
)
AS
BEGIN
    UPDATE [ControlProcesoInyeccion]
    SET [FechaInicio] = @FechaInicio,
        [FechaFinal] = @FechaFinal,
        [NumeroOrden] = @NumeroOrden,
        [NumeroLotePolicarbonato] = @NumeroLotePolicarbonato,
        [Unidades] = @Unidades,
        [Tipo] = @Tipo,
        [Operario] = @Operario,
        [Reviso] = @Reviso,
        [Aprobo] = @Aprobo,
        [Observaciones] = @Observaciones
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_ControlProcesoInyeccionDelete: Delete of ControlProcesoInyeccion (_ControlProcesoInyeccion)
CREATE PROCEDURE [proc_ControlProcesoInyeccionDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [ControlProcesoInyeccion]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_ControlTemperaturaInyectoraLoadAll: LoadAll of ControlTemperaturaInyectora (_ControlTemperaturaInyectora)
CREATE PROCEDURE [proc_ControlTemperaturaInyectoraLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Tipo], [Reviso], [Aprobo], [Observaciones]
    FROM [ControlTemperaturaInyectora]
END
GO

-- proc_ControlTemperaturaInyectoraLoadByPrimaryKey: LoadByPrimaryKey of ControlTemperaturaInyectora (_ControlTemperaturaInyectora)
CREATE PROCEDURE [proc_ControlTemperaturaInyectoraLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Tipo], [Reviso], [Aprobo], [Observaciones]
    FROM [ControlTemperaturaInyectora]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_ControlTemperaturaInyectoraInsert: Insert of ControlTemperaturaInyectora (_ControlTemperaturaInyectora)
CREATE PROCEDURE [proc_ControlTemperaturaInyectoraInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime,
    @Tipo varchar(20),
    @Reviso varchar(20),
    @Aprobo varchar(20),
    @Observaciones varchar(4000)
)
AS
BEGIN
    INSERT INTO [ControlTemperaturaInyectora] ([Fecha], [Tipo], [Reviso], [Aprobo], [Observaciones])
    VALUES (@Fecha, @Tipo, @Reviso, @Aprobo, @Observaciones)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_ControlTemperaturaInyectoraUpdate: Update of ControlTemperaturaInyectora (_ControlTemperaturaInyectora)
CREATE PROCEDURE [proc_ControlTemperaturaInyectoraUpdate]
(
    @Consecutivo int,
    @Fecha datetime,
    @Tipo varchar(20),
    @Reviso varchar(20),
    @Aprobo varchar(20),
    @Observaciones varchar(4000)
)
AS
BEGIN
    UPDATE [ControlTemperaturaInyectora]
    SET [Fecha] = @Fecha,
        [Tipo] = @Tipo,
        [Reviso] = @Reviso,
        [Aprobo] = @Aprobo,
        [Observaciones] = @Observaciones
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_ControlTemperaturaInyectoraDelete: Delete of ControlTemperaturaInyectora (_ControlTemperaturaInyectora)
CREATE PROCEDURE [proc_ControlTemperaturaInyectoraDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [ControlTemperaturaInyectora]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_costo_mercancia_2000LoadAll: LoadAll of costo_mercancia_2000 (_costo_mercancia_2000)
CREATE PROCEDURE [proc_costo_mercancia_2000LoadAll]
AS
BEGIN
    SELECT [id], [bodega], [ccostos], [mes], [referencia], [numero], [ensamblado], [fecha], [saldo_inicial], [costo_inicial], [saldo_acumulado], [cantidad], [valor], [descuento], [costo_mercancia], [ultimo_costo], [orden], [anulado], [costo_inicial_ajustado], [costo_mercancia_ajustado], [ultimo_costo_ajustado]
    FROM [costo_mercancia_2000]
END
GO

-- proc_costo_mercancia_2000LoadByPrimaryKey: LoadByPrimaryKey of costo_mercancia_2000 (_costo_mercancia_2000)
CREATE PROCEDURE [proc_costo_mercancia_2000LoadByPrimaryKey]
(
    @Id char(32),
    @Bodega char(3),
    @Orden int
)
AS
BEGIN
    SELECT [id], [bodega], [ccostos], [mes], [referencia], [numero], [ensamblado], [fecha], [saldo_inicial], [costo_inicial], [saldo_acumulado], [cantidad], [valor], [descuento], [costo_mercancia], [ultimo_costo], [orden], [anulado], [costo_inicial_ajustado], [costo_mercancia_ajustado], [ultimo_costo_ajustado]
    FROM [costo_mercancia_2000]
    WHERE [id] = @Id AND [bodega] = @Bodega AND [orden] = @Orden
END
GO

-- proc_costo_mercancia_2000Insert: Insert of costo_mercancia_2000 (_costo_mercancia_2000)
CREATE PROCEDURE [proc_costo_mercancia_2000Insert]
(
    @Id char(32),
    @Bodega char(3),
    @Ccostos varchar(20),
    @Mes char(6),
    @Referencia char(20),
    @Numero char(12),
    @Ensamblado int,
    @Fecha datetime,
    @Saldo_inicial decimal(18,2),
    @Costo_inicial decimal(18,2),
    @Saldo_acumulado decimal(18,2),
    @Cantidad decimal(18,2),
    @Valor decimal(18,2),
    @Descuento decimal(18,2),
    @Costo_mercancia decimal(18,2),
    @Ultimo_costo decimal(18,2),
    @Orden int,
    @Anulado int,
    @Costo_inicial_ajustado decimal(18,2),
    @Costo_mercancia_ajustado decimal(18,2),
    @Ultimo_costo_ajustado decimal(18,2)
)
AS
BEGIN
    INSERT INTO [costo_mercancia_2000] ([id], [bodega], [ccostos], [mes], [referencia], [numero], [ensamblado], [fecha], [saldo_inicial], [costo_inicial], [saldo_acumulado], [cantidad], [valor], [descuento], [costo_mercancia], [ultimo_costo], [orden], [anulado], [costo_inicial_ajustado], [costo_mercancia_ajustado], [ultimo_costo_ajustado])
    VALUES (@Id, @Bodega, @Ccostos, @Mes, @Referencia, @Numero, @Ensamblado, @Fecha, @Saldo_inicial, @Costo_inicial, @Saldo_acumulado, @Cantidad, @Valor, @Descuento, @Costo_mercancia, @Ultimo_costo, @Orden, @Anulado, @Costo_inicial_ajustado, @Costo_mercancia_ajustado, @Ultimo_costo_ajustado)
END
GO

-- proc_costo_mercancia_2000Update: Update of costo_mercancia_2000 (_costo_mercancia_2000)
CREATE PROCEDURE [proc_costo_mercancia_2000Update]
(
    @Id char(32),
    @Bodega char(3),
    @Ccostos varchar(20),
    @Mes char(6),
    @Referencia char(20),
    @Numero char(12),
    @Ensamblado int,
    @Fecha datetime,
    @Saldo_inicial decimal(18,2),
    @Costo_inicial decimal(18,2),
    @Saldo_acumulado decimal(18,2),
    @Cantidad decimal(18,2),
    @Valor decimal(18,2),
    @Descuento decimal(18,2),
    @Costo_mercancia decimal(18,2),
    @Ultimo_costo decimal(18,2),
    @Orden int,
    @Anulado int,
    @Costo_inicial_ajustado decimal(18,2),
    @Costo_mercancia_ajustado decimal(18,2),
    @Ultimo_costo_ajustado decimal(18,2)
)
AS
BEGIN
    UPDATE [costo_mercancia_2000]
    SET [ccostos] = @Ccostos,
        [mes] = @Mes,
        [referencia] = @Referencia,
        [numero] = @Numero,
        [ensamblado] = @Ensamblado,
        [fecha] = @Fecha,
        [saldo_inicial] = @Saldo_inicial,
        [costo_inicial] = @Costo_inicial,
        [saldo_acumulado] = @Saldo_acumulado,
        [cantidad] = @Cantidad,
        [valor] = @Valor,
        [descuento] = @Descuento,
        [costo_mercancia] = @Costo_mercancia,
        [ultimo_costo] = @Ultimo_costo,
        [anulado] = @Anulado,
        [costo_inicial_ajustado] = @Costo_inicial_ajustado,
        [costo_mercancia_ajustado] = @Costo_mercancia_ajustado,
        [ultimo_costo_ajustado] = @Ultimo_costo_ajustado
    WHERE [id] = @Id AND [bodega] = @Bodega AND [orden] = @Orden
END
GO

-- proc_costo_mercancia_2000Delete: Delete of costo_mercancia_2000 (_costo_mercancia_2000)
CREATE PROCEDURE [proc_costo_mercancia_2000Delete]
(
    @Id char(32),
    @Bodega char(3),
    @Orden int
)
AS
BEGIN
    DELETE FROM [costo_mercancia_2000]
    WHERE [id] = @Id AND [bodega] = @Bodega AND [orden] = @Orden
END
GO

-- proc_cotiza1_2000LoadAll: LoadAll of cotiza1_2000 (_cotiza1_2000)
CREATE PROCEDURE [proc_cotiza1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [mes], [anulado], [fecha], [nit], [vendedor], [valor], [descuento], [iva], [vencimiento], [bodega], [espera], [FECHACREACION], [CLAVEUSUARIO], [OBSERVACIONES], [SITIOENT], [FORMAPAG], [TIEMPOENT], [GARANTIA], [PERDIDAS], [OTROS], [OBSERVACIONESA], [OBSERVACIONESB], [OBSERVACIONC], [ZONA]
    FROM [cotiza1_2000]
END
GO

-- proc_cotiza1_2000LoadByPrimaryKey: LoadByPrimaryKey of cotiza1_2000 (_cotiza1_2000)
CREATE PROCEDURE [proc_cotiza1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [mes], [anulado], [fecha], [nit], [vendedor], [valor], [descuento], [iva], [vencimiento], [bodega], [espera], [FECHACREACION], [CLAVEUSUARIO], [OBSERVACIONES], [SITIOENT], [FORMAPAG], [TIEMPOENT], [GARANTIA], [PERDIDAS], [OTROS], [OBSERVACIONESA], [OBSERVACIONESB], [OBSERVACIONC], [ZONA]
    FROM [cotiza1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_cotiza1_2000Insert: Insert of cotiza1_2000 (_cotiza1_2000)
CREATE PROCEDURE [proc_cotiza1_2000Insert]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Fecha datetime,
    @Nit char(20),
    @Vendedor char(4),
    @Valor decimal(18,2),
    @Descuento decimal(18,2),
    @Iva decimal(18,2),
    @Vencimiento datetime,
    @Bodega char(3),
    @Espera int,
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @OBSERVACIONES char(80),
    @SITIOENT char(30),
    @FORMAPAG char(30),
    @TIEMPOENT char(40),
    @GARANTIA decimal(18,2),
    @PERDIDAS char(40),
    @OTROS char(78),
    @OBSERVACIONESA char(78),
    @OBSERVACIONESB char(78),
    @OBSERVACIONC char(78),
    @ZONA char(3)
)
AS
BEGIN
    INSERT INTO [cotiza1_2000] ([numero], [mes], [anulado], [fecha], [nit], [vendedor], [valor], [descuento], [iva], [vencimiento], [bodega], [espera], [FECHACREACION], [CLAVEUSUARIO], [OBSERVACIONES], [SITIOENT], [FORMAPAG], [TIEMPOENT], [GARANTIA], [PERDIDAS], [OTROS], [OBSERVACIONESA], [OBSERVACIONESB], [OBSERVACIONC], [ZONA])
    VALUES (@Numero, @Mes, @Anulado, @Fecha, @Nit, @Vendedor, @Valor, @Descuento, @Iva, @Vencimiento, @Bodega, @Espera, @FECHACREACION, @CLAVEUSUARIO, @OBSERVACIONES, @SITIOENT, @FORMAPAG, @TIEMPOENT, @GARANTIA, @PERDIDAS, @OTROS, @OBSERVACIONESA, @OBSERVACIONESB, @OBSERVACIONC, @ZONA)
END
GO

-- proc_cotiza1_2000Update: Update of cotiza1_2000 (_cotiza1_2000)
CREATE PROCEDURE [proc_cotiza1_2000Update]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Fecha datetime,
    @Nit char(20),
    @Vendedor char(4),
    @Valor decimal(18,2),
    @Descuento decimal(18,2),
    @Iva decimal(18,2),
    @Vencimiento datetime,
    @Bodega char(3),
    @Espera int,
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @OBSERVACIONES char(80),
    @SITIOENT char(30),
    @FORMAPAG char(30),
    @TIEMPOENT char(40),
    @GARANTIA decimal(18,2),
    @PERDIDAS char(40),
    @OTROS char(78),
    @OBSERVACIONESA char(78),
    @OBSERVACIONESB char(78),
    @OBSERVACIONC char(78),
    @ZONA char(3)
)
AS
BEGIN
    UPDATE [cotiza1_2000]
    SET [mes] = @Mes,
        [anulado] = @Anulado,
        [fecha] = @Fecha,
        [nit] = @Nit,
        [vendedor] = @Vendedor,
        [valor] = @Valor,
        [descuento] = @Descuento,
        [iva] = @Iva,
        [vencimiento] = @Vencimiento,
        [bodega] = @Bodega,
        [espera] = @Espera,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [OBSERVACIONES] = @OBSERVACIONES,
        [SITIOENT] = @SITIOENT,
        [FORMAPAG] = @FORMAPAG,
        [TIEMPOENT] = @TIEMPOENT,
        [GARANTIA] = @GARANTIA,
        [PERDIDAS] = @PERDIDAS,
        [OTROS] = @OTROS,
        [OBSERVACIONESA] = @OBSERVACIONESA,
        [OBSERVACIONESB] = @OBSERVACIONESB,
        [OBSERVACIONC] = @OBSERVACIONC,
        [ZONA] = @ZONA
    WHERE [numero] = @Numero
END
GO

-- proc_cotiza1_2000Delete: Delete of cotiza1_2000 (_cotiza1_2000)
CREATE PROCEDURE [proc_cotiza1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [cotiza1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_cotiza2_2000LoadAll: LoadAll of cotiza2_2000 (_cotiza2_2000)
CREATE PROCEDURE [proc_cotiza2_2000LoadAll]
AS
BEGIN
    SELECT [id], [numero], [referencia], [descripcion], [valor], [descuento], [cantidad], [tarifaiva], [ensamblado], [anulado], [ccostos], [POTKVA], [VOLTPR], [VOLTSEC], [FASES], [HZ], [TIPO], [UNIDADMEDIDA]
    FROM [cotiza2_2000]
END
GO

-- proc_cotiza2_2000LoadByPrimaryKey: LoadByPrimaryKey of cotiza2_2000 (_cotiza2_2000)
CREATE PROCEDURE [proc_cotiza2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [id], [numero], [referencia], [descripcion], [valor], [descuento], [cantidad], [tarifaiva], [ensamblado], [anulado], [ccostos], [POTKVA], [VOLTPR], [VOLTSEC], [FASES], [HZ], [TIPO], [UNIDADMEDIDA]
    FROM [cotiza2_2000]
    WHERE [id] = @Id
END
GO

-- proc_cotiza2_2000Insert: Insert of cotiza2_2000 (_cotiza2_2000)
CREATE PROCEDURE [proc_cotiza2_2000Insert]
(
    @Id int OUTPUT,
    @Numero char(12),
    @Referencia char(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Descuento decimal(18,2),
    @Cantidad decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Ensamblado int,
    @Anulado int,
    @Ccostos varchar(20),
    @POTKVA decimal(18,2),
    @VOLTPR char(15),
    @VOLTSEC char(15),
    @FASES decimal(18,2),
    @HZ decimal(18,2),
    @TIPO char(40),
    @UNIDADMEDIDA char(15)
)
AS
BEGIN
    INSERT INTO [cotiza2_2000] ([numero], [referencia], [descripcion], [valor], [descuento], [cantidad], [tarifaiva], [ensamblado], [anulado], [ccostos], [POTKVA], [VOLTPR], [VOLTSEC], [FASES], [HZ], [TIPO], [UNIDADMEDIDA])
    VALUES (@Numero, @Referencia, @Descripcion, @Valor, @Descuento, @Cantidad, @Tarifaiva, @Ensamblado, @Anulado, @Ccostos, @POTKVA, @VOLTPR, @VOLTSEC, @FASES, @HZ, @TIPO, @UNIDADMEDIDA)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_cotiza2_2000Update: Update of cotiza2_2000 (_cotiza2_2000)
CREATE PROCEDURE [proc_cotiza2_2000Update]
(
    @Id int,
    @Numero char(12),
    @Referencia char(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Descuento decimal(18,2),
    @Cantidad decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Ensamblado int,
    @Anulado int,
    @Ccostos varchar(20),
    @POTKVA decimal(18,2),
    @VOLTPR char(15),
    @VOLTSEC char(15),
    @FASES decimal(18,2),
    @HZ decimal(18,2),
    @TIPO char(40),
    @UNIDADMEDIDA char(15)
)
AS
BEGIN
    UPDATE [cotiza2_2000]
    SET [numero] = @Numero,
        [referencia] = @Referencia,
        [descripcion] = @Descripcion,
        [valor] = @Valor,
        [descuento] = @Descuento,
        [cantidad] = @Cantidad,
        [tarifaiva] = @Tarifaiva,
        [ensamblado] = @Ensamblado,
        [anulado] = @Anulado,
        [ccostos] = @Ccostos,
        [POTKVA] = @POTKVA,
        [VOLTPR] = @VOLTPR,
        [VOLTSEC] = @VOLTSEC,
        [FASES] = @FASES,
        [HZ] = @HZ,
        [TIPO] = @TIPO,
        [UNIDADMEDIDA] = @UNIDADMEDIDA
    WHERE [id] = @Id
END
GO

-- proc_cotiza2_2000Delete: Delete of cotiza2_2000 (_cotiza2_2000)
CREATE PROCEDURE [proc_cotiza2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [cotiza2_2000]
    WHERE [id] = @Id
END
GO

-- proc_CotizacionesClientesLoadAll: LoadAll of CotizacionesClientes (_CotizacionesClientes)
CREATE PROCEDURE [proc_CotizacionesClientesLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Cliente], [Aprobo]
    FROM [CotizacionesClientes]
END
GO

-- proc_CotizacionesClientesLoadByPrimaryKey: LoadByPrimaryKey of CotizacionesClientes (_CotizacionesClientes)
CREATE PROCEDURE [proc_CotizacionesClientesLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Cliente], [Aprobo]
    FROM [CotizacionesClientes]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_CotizacionesClientesInsert: Insert of CotizacionesClientes (_CotizacionesClientes)
CREATE PROCEDURE [proc_CotizacionesClientesInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime,
    @Cliente varchar(20),
    @Aprobo varchar(20)
)
AS
BEGIN
    INSERT INTO [CotizacionesClientes] ([Fecha], [Cliente], [Aprobo])
    VALUES (@Fecha, @Cliente, @Aprobo)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_CotizacionesClientesUpdate: Update of CotizacionesClientes (_CotizacionesClientes)
CREATE PROCEDURE [proc_CotizacionesClientesUpdate]
(
    @Consecutivo int,
    @Fecha datetime,
    @Cliente varchar(20),
    @Aprobo varchar(20)
)
AS
BEGIN
    UPDATE [CotizacionesClientes]
    SET [Fecha] = @Fecha,
        [Cliente] = @Cliente,
        [Aprobo] = @Aprobo
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_CotizacionesClientesDelete: Delete of CotizacionesClientes (_CotizacionesClientes)
CREATE PROCEDURE [proc_CotizacionesClientesDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [CotizacionesClientes]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_CuotasPlanSepareLoadAll: LoadAll of CuotasPlanSepare (_CuotasPlanSepare)
CREATE PROCEDURE [proc_CuotasPlanSepareLoadAll]
AS
BEGIN
    SELECT [Id], [Numero]
    FROM [CuotasPlanSepare]
END
GO

-- proc_CuotasPlanSepareLoadByPrimaryKey: LoadByPrimaryKey of CuotasPlanSepare (_CuotasPlanSepare)
CREATE PROCEDURE [proc_CuotasPlanSepareLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Numero]
    FROM [CuotasPlanSepare]
    WHERE [Id] = @Id
END
GO

-- proc_CuotasPlanSepareInsert: Insert of CuotasPlanSepare (_CuotasPlanSepare)
CREATE PROCEDURE [proc_CuotasPlanSepareInsert]
(
    @Id int OUTPUT,
    @Numero varchar(20)
)
AS
BEGIN
    INSERT INTO [CuotasPlanSepare] ([Numero])
    VALUES (@Numero)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_CuotasPlanSepareUpdate: Update of CuotasPlanSepare (_CuotasPlanSepare)
CREATE PROCEDURE [proc_CuotasPlanSepareUpdate]
(
    @Id int,
    @Numero varchar(20)
)
AS
BEGIN
    UPDATE [CuotasPlanSepare]
    SET [Numero] = @Numero
    WHERE [Id] = @Id
END
GO

-- proc_CuotasPlanSepareDelete: Delete of CuotasPlanSepare (_CuotasPlanSepare)
CREATE PROCEDURE [proc_CuotasPlanSepareDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [CuotasPlanSepare]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesContactoFotoCeldaLoadAll: LoadAll of DetallesContactoFotoCelda (_DetallesContactoFotoCelda)
CREATE PROCEDURE [proc_DetallesContactoFotoCeldaLoadAll]
AS
BEGIN
    SELECT [Id], [Consecutivo], [Fecha], [NumeroLote], [Nombre], [Hora], [A], [B], [C]
    FROM [DetallesContactoFotoCelda]
END
GO

-- proc_DetallesContactoFotoCeldaLoadByPrimaryKey: LoadByPrimaryKey of DetallesContactoFotoCelda (_DetallesContactoFotoCelda)
CREATE PROCEDURE [proc_DetallesContactoFotoCeldaLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Consecutivo], [Fecha], [NumeroLote], [Nombre], [Hora], [A], [B], [C]
    FROM [DetallesContactoFotoCelda]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesContactoFotoCeldaInsert: Insert of DetallesContactoFotoCelda (_DetallesContactoFotoCelda)
CREATE PROCEDURE [proc_DetallesContactoFotoCeldaInsert]
(
    @Id int OUTPUT,
    @Consecutivo int,
    @Fecha datetime,
    @NumeroLote varchar(20),
    @Nombre varchar(20),
    @Hora datetime,
    @A decimal(18,2),
    @B decimal(18,2),
    @C decimal(18,2)
)
AS
BEGIN
    INSERT INTO [DetallesContactoFotoCelda] ([Consecutivo], [Fecha], [NumeroLote], [Nombre], [Hora], [A], [B], [C])
    VALUES (@Consecutivo, @Fecha, @NumeroLote, @Nombre, @Hora, @A, @B, @C)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_DetallesContactoFotoCeldaUpdate: Update of DetallesContactoFotoCelda (_DetallesContactoFotoCelda)
CREATE PROCEDURE [proc_DetallesContactoFotoCeldaUpdate]
(
    @Id int,
    @Consecutivo int,
    @Fecha datetime,
    @NumeroLote varchar(20),
    @Nombre varchar(20),
    @Hora datetime,
    @A decimal(18,2),
    @B decimal(18,2),
    @C decimal(18,2)
)
AS
BEGIN
    UPDATE [DetallesContactoFotoCelda]
    SET [Consecutivo] = @Consecutivo,
        [Fecha] = @Fecha,
        [NumeroLote] = @NumeroLote,
        [Nombre] = @Nombre,
        [Hora] = @Hora,
        [A] = @A,
        [B] = @B,
        [C] = @C
    WHERE [Id] = @Id
END
GO

-- proc_DetallesContactoFotoCeldaDelete: Delete of DetallesContactoFotoCelda (_DetallesContactoFotoCelda)
CREATE PROCEDURE [proc_DetallesContactoFotoCeldaDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [DetallesContactoFotoCelda]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesControlProcesoInyeccionLoadAll: LoadAll of DetallesControlProcesoInyeccion (_DetallesControlProcesoInyeccion)
CREATE PROCEDURE [proc_DetallesControlProcesoInyeccionLoadAll]
AS
BEGIN
    SELECT [Id], [Consecutivo], [Fecha], [Hora], [M1], [M2], [M3], [M4], [M5], [MD1], [MD2], [MD3], [MD4], [MD5], [T1], [T2], [T3], [T4], [T5], [Firma]
    FROM [DetallesControlProcesoInyeccion]
END
GO

-- proc_DetallesControlProcesoInyeccionLoadByPrimaryKey: LoadByPrimaryKey of DetallesControlProcesoInyeccion (_DetallesControlProcesoInyeccion)
CREATE PROCEDURE [proc_DetallesControlProcesoInyeccionLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Consecutivo], [Fecha], [Hora], [M1], [M2], [M3], [M4], [M5], [MD1], [MD2], [MD3], [MD4], [MD5], [T1], [T2], [T3], [T4], [T5], [Firma]
    FROM [DetallesControlProcesoInyeccion]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesControlProcesoInyeccionInsert: Insert of DetallesControlProcesoInyeccion (_DetallesControlProcesoInyeccion)
CREATE PROCEDURE [proc_DetallesControlProcesoInyeccionInsert]
(
    @Id int OUTPUT,
    @Consecutivo int,
    @Fecha datetime,
    @Hora datetime,
    @M1 varchar(20),
    @M2 varchar(20),
    @M3 varchar(20),
    @M4 varchar(20),
    @M5 varchar(20),
    @MD1 varchar(20),
    @MD2 varchar(20),
    @MD3 varchar(20),
    @MD4 varchar(20),
    @MD5 varchar(20),
    @T1 varchar(20),
    @T2 varchar(20),
    @T3 varchar(20),
    @T4 varchar(20),
    @T5 varchar(20),
    @Firma varchar(20)
)
AS
BEGIN
    INSERT INTO [DetallesControlProcesoInyeccion] ([Consecutivo], [Fecha], [Hora], [M1], [M2], [M3], [M4], [M5], [MD1], [MD2], [MD3], [MD4], [MD5], [T1], [T2], [T3], [T4], [T5], [Firma])
    VALUES (@Consecutivo, @Fecha, @Hora, @M1, @M2, @M3, @M4, @M5, @MD1, @MD2, @MD3, @MD4, @MD5, @T1, @T2, @T3, @T4, @T5, @Firma)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_DetallesControlProcesoInyeccionUpdate: Update of DetallesControlProcesoInyeccion (_DetallesControlProcesoInyeccion)
CREATE PROCEDURE [proc_DetallesControlProcesoInyeccionUpdate]
(
    @Id int,
    @Consecutivo int,
    @Fecha datetime,
    @Hora datetime,
    @M1 varchar(20),
    @M2 varchar(20),
    @M3 varchar(20),
    @M4 varchar(20),
    @M5 varchar(20),
    @MD1 varchar(20),
    @MD2 varchar(20),
    @MD3 varchar(20),
    @MD4 varchar(20),
    @MD5 varchar(20),
    @T1 varchar(20),
    @T2 varchar(20),
    @T3 varchar(20),
    @T4 varchar(20),
    @T5 varchar(20),
    @Firma varchar(20)
)
AS
BEGIN
    UPDATE [DetallesControlProcesoInyeccion]
    SET [Consecutivo] = @Consecutivo,
        [Fecha] = @Fecha,
        [Hora] = @Hora,
        [M1] = @M1,
        [M2] = @M2,
        [M3] = @M3,
        [M4] = @M4,
        [M5] = @M5,
        [MD1] = @MD1,
        [MD2] = @MD2,
        [MD3] = @MD3,
        [MD4] = @MD4,
        [MD5] = @MD5,
        [T1] = @T1,
        [T2] = @T2,
        [T3] = @T3,
        [T4] = @T4,
        [T5] = @T5,
        [Firma] = @Firma
    WHERE [Id] = @Id
END
GO

-- proc_DetallesControlProcesoInyeccionDelete: Delete of DetallesControlProcesoInyeccion (_DetallesControlProcesoInyeccion)
CREATE PROCEDURE [proc_DetallesControlProcesoInyeccionDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [DetallesControlProcesoInyeccion]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesControlTemperaturaInyectoraLoadAll: LoadAll of DetallesControlTemperaturaInyectora (_DetallesControlTemperaturaInyectora)
CREATE PROCEDURE [proc_DetallesControlTemperaturaInyectoraLoadAll]
AS
BEGIN
    SELECT [Id], [Consecutivo], [Fecha], [Hora], [Termocupla1], [Termocupla2], [Termocupla3], [Termocupla4], [Termocupla5], [Firma]
    FROM [DetallesControlTemperaturaInyectora]
END
GO

-- proc_DetallesControlTemperaturaInyectoraLoadByPrimaryKey: LoadByPrimaryKey of DetallesControlTemperaturaInyectora (_DetallesControlTemperaturaInyectora)
CREATE PROCEDURE [proc_DetallesControlTemperaturaInyectoraLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Consecutivo], [Fecha], [Hora], [Termocupla1], [Termocupla2], [Termocupla3], [Termocupla4], [Termocupla5], [Firma]
    FROM [DetallesControlTemperaturaInyectora]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesControlTemperaturaInyectoraInsert: Insert of DetallesControlTemperaturaInyectora (_DetallesControlTemperaturaInyectora)
CREATE PROCEDURE [proc_DetallesControlTemperaturaInyectoraInsert]
(
    @Id int OUTPUT,
    @Consecutivo int,
    @Fecha datetime,
    @Hora datetime,
    @Termocupla1 varchar(20),
    @Termocupla2 varchar(20),
    @Termocupla3 varchar(20),
    @Termocupla4 varchar(20),
    @Termocupla5 varchar(20),
    @Firma varchar(20)
)
AS
BEGIN
    INSERT INTO [DetallesControlTemperaturaInyectora] ([Consecutivo], [Fecha], [Hora], [Termocupla1], [Termocupla2], [Termocupla3], [Termocupla4], [Termocupla5], [Firma])
    VALUES (@Consecutivo, @Fecha, @Hora, @Termocupla1, @Termocupla2, @Termocupla3, @Termocupla4, @Termocupla5, @Firma)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_DetallesControlTemperaturaInyectoraUpdate: Update of DetallesControlTemperaturaInyectora (_DetallesControlTemperaturaInyectora)
CREATE PROCEDURE [proc_DetallesControlTemperaturaInyectoraUpdate]
(
    @Id int,
    @Consecutivo int,
    @Fecha datetime,
    @Hora datetime,
    @Termocupla1 varchar(20),
    @Termocupla2 varchar(20),
    @Termocupla3 varchar(20),
    @Termocupla4 varchar(20),
    @Termocupla5 varchar(20),
    @Firma varchar(20)
)
AS
BEGIN
    UPDATE [DetallesControlTemperaturaInyectora]
    SET [Consecutivo] = @Consecutivo,
        [Fecha] = @Fecha,
        [Hora] = @Hora,
        [Termocupla1] = @Termocupla1,
        [Termocupla2] = @Termocupla2,
        [Termocupla3] = @Termocupla3,
        [Termocupla4] = @Termocupla4,
        [Termocupla5] = @Termocupla5,
        [Firma] = @Firma
    WHERE [Id] = @Id
END
GO

-- proc_DetallesControlTemperaturaInyectoraDelete: Delete of DetallesControlTemperaturaInyectora (_DetallesControlTemperaturaInyectora)
CREATE PROCEDURE [proc_DetallesControlTemperaturaInyectoraDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [DetallesControlTemperaturaInyectora]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesCotizacionesClientesLoadAll: LoadAll of DetallesCotizacionesClientes (_DetallesCotizacionesClientes)
CREATE PROCEDURE [proc_DetallesCotizacionesClientesLoadAll]
AS
BEGIN
    SELECT [Id], [Consecutivo], [Referencia], [Descripcion], [Semestre1], [Semestre2]
    FROM [DetallesCotizacionesClientes]
END
GO

-- proc_DetallesCotizacionesClientesLoadByPrimaryKey: LoadByPrimaryKey of DetallesCotizacionesClientes (_DetallesCotizacionesClientes)
CREATE PROCEDURE [proc_DetallesCotizacionesClientesLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Consecutivo], [Referencia], [Descripcion], [Semestre1], [Semestre2]
    FROM [DetallesCotizacionesClientes]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesCotizacionesClientesInsert: Insert of DetallesCotizacionesClientes (_DetallesCotizacionesClientes)
CREATE PROCEDURE [proc_DetallesCotizacionesClientesInsert]
(
    @Id int OUTPUT,
    @Consecutivo int,
    @Referencia varchar(20),
    @Descripcion varchar(4000),
    @Semestre1 decimal(18,2),
    @Semestre2 decimal(18,2)
)
AS
BEGIN
    INSERT INTO [DetallesCotizacionesClientes] ([Consecutivo], [Referencia], [Descripcion], [Semestre1], [Semestre2])
    VALUES (@Consecutivo, @Referencia, @Descripcion, @Semestre1, @Semestre2)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_DetallesCotizacionesClientesUpdate: Update of DetallesCotizacionesClientes (_DetallesCotizacionesClientes)
CREATE PROCEDURE [proc_DetallesCotizacionesClientesUpdate]
(
    @Id int,
    @Consecutivo int,
    @Referencia varchar(20),
    @Descripcion varchar(4000),
    @Semestre1 decimal(18,2),
    @Semestre2 decimal(18,2)
)
AS
BEGIN
    UPDATE [DetallesCotizacionesClientes]
    SET [Consecutivo] = @Consecutivo,
        [Referencia] = @Referencia,
        [Descripcion] = @Descripcion,
        [Semestre1] = @Semestre1,
        [Semestre2] = @Semestre2
    WHERE [Id] = @Id
END
GO

-- proc_DetallesCotizacionesClientesDelete: Delete of DetallesCotizacionesClientes (_DetallesCotizacionesClientes)
CREATE PROCEDURE [proc_DetallesCotizacionesClientesDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [DetallesCotizacionesClientes]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesEncuestaSatisfaccionClientesLoadAll: LoadAll of DetallesEncuestaSatisfaccionClientes (_DetallesEncuestaSatisfaccionClientes)
CREATE PROCEDURE [proc_DetallesEncuestaSatisfaccionClientesLoadAll]
AS
BEGIN
    SELECT [Id], [Consecutivo]
    FROM [DetallesEncuestaSatisfaccionClientes]
END
GO

-- proc_DetallesEncuestaSatisfaccionClientesLoadByPrimaryKey: LoadByPrimaryKey of DetallesEncuestaSatisfaccionClientes (_DetallesEncuestaSatisfaccionClientes)
CREATE PROCEDURE [proc_DetallesEncuestaSatisfaccionClientesLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Consecutivo]
    FROM [DetallesEncuestaSatisfaccionClientes]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesEncuestaSatisfaccionClientesInsert: Insert of DetallesEncuestaSatisfaccionClientes (_DetallesEncuestaSatisfaccionClientes)
CREATE PROCEDURE [proc_DetallesEncuestaSatisfaccionClientesInsert]
(
    @Id int OUTPUT,
    @Consecutivo int
)
AS
BEGIN
    INSERT INTO [DetallesEncuestaSatisfaccionClientes] ([Consecutivo])
    VALUES (@Consecutivo)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_DetallesEncuestaSatisfaccionClientesUpdate: Update of DetallesEncuestaSatisfaccionClientes (_DetallesEncuestaSatisfaccionClientes)
CREATE PROCEDURE [proc_DetallesEncuestaSatisfaccionClientesUpdate]
(
    @Id int,
    @Consecutivo int
)
AS
BEGIN
    UPDATE [DetallesEncuestaSatisfaccionClientes]
    SET [Consecutivo] = @Consecutivo
    WHERE [Id] = @Id
END
GO

-- proc_DetallesEncuestaSatisfaccionClientesDelete: Delete of DetallesEncuestaSatisfaccionClientes (_DetallesEncuestaSatisfaccionClientes)
CREATE PROCEDURE [proc_DetallesEncuestaSatisfaccionClientesDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [DetallesEncuestaSatisfaccionClientes]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesEntradasAjustesLoadAll: LoadAll of DetallesEntradasAjustes (_DetallesEntradasAjustes)
CREATE PROCEDURE [proc_DetallesEntradasAjustesLoadAll]
AS
BEGIN
    SELECT [NUMERO], [ID], [ANULADO], [REFERENCIA], [DESCRIPCION], [SALDO], [CANTIDAD], [CCOSTOS], [VALOR], [TARIFAIVA], [SERIE], [ROLLO], [OBSERVACION], [FACTURA], [ENSAMBLADO], [DESCUENTO]
    FROM [DetallesEntradasAjustes]
END
GO

-- proc_DetallesEntradasAjustesLoadByPrimaryKey: LoadByPrimaryKey of DetallesEntradasAjustes (_DetallesEntradasAjustes)
CREATE PROCEDURE [proc_DetallesEntradasAjustesLoadByPrimaryKey]
(
    @ID int
)
AS
BEGIN
    SELECT [NUMERO], [ID], [ANULADO], [REFERENCIA], [DESCRIPCION], [SALDO], [CANTIDAD], [CCOSTOS], [VALOR], [TARIFAIVA], [SERIE], [ROLLO], [OBSERVACION], [FACTURA], [ENSAMBLADO], [DESCUENTO]
    FROM [DetallesEntradasAjustes]
    WHERE [ID] = @ID
END
GO

-- proc_DetallesEntradasAjustesInsert: Insert of DetallesEntradasAjustes (_DetallesEntradasAjustes)
CREATE PROCEDURE [proc_DetallesEntradasAjustesInsert]
(
    @NUMERO varchar(20),
    @ID int OUTPUT,
    @ANULADO int,
    @REFERENCIA char(20),
    @DESCRIPCION varchar(40),
    @SALDO decimal(18,2),
    @CANTIDAD decimal(18,2),
    @CCOSTOS varchar(20),
    @VALOR decimal(18,2),
    @TARIFAIVA decimal(18,2),
    @SERIE char(10),
    @ROLLO int,
    @OBSERVACION char(78),
    @FACTURA char(12),
    @ENSAMBLADO int,
    @DESCUENTO decimal(18,2)
)
AS
BEGIN
    INSERT INTO [DetallesEntradasAjustes] ([NUMERO], [ANULADO], [REFERENCIA], [DESCRIPCION], [SALDO], [CANTIDAD], [CCOSTOS], [VALOR], [TARIFAIVA], [SERIE], [ROLLO], [OBSERVACION], [FACTURA], [ENSAMBLADO], [DESCUENTO])
    VALUES (@NUMERO, @ANULADO, @REFERENCIA, @DESCRIPCION, @SALDO, @CANTIDAD, @CCOSTOS, @VALOR, @TARIFAIVA, @SERIE, @ROLLO, @OBSERVACION, @FACTURA, @ENSAMBLADO, @DESCUENTO)
    SET @ID = SCOPE_IDENTITY()
END
GO

-- proc_DetallesEntradasAjustesUpdate: Update of DetallesEntradasAjustes (_DetallesEntradasAjustes)
CREATE PROCEDURE [proc_DetallesEntradasAjustesUpdate]
(
    @NUMERO varchar(20),
    @ID int,
    @ANULADO int,
    @REFERENCIA char(20),
    @DESCRIPCION varchar(40),
    @SALDO decimal(18,2),
    @CANTIDAD decimal(18,2),
    @CCOSTOS varchar(20),
    @VALOR decimal(18,2),
    @TARIFAIVA decimal(18,2),
    @SERIE char(10),
    @ROLLO int,
    @OBSERVACION char(78),
    @FACTURA char(12),
    @ENSAMBLADO int,
    @DESCUENTO decimal(18,2)
)
AS
BEGIN
    UPDATE [DetallesEntradasAjustes]
    SET [NUMERO] = @NUMERO,
        [ANULADO] = @ANULADO,
        [REFERENCIA] = @REFERENCIA,
        [DESCRIPCION] = @DESCRIPCION,
        [SALDO] = @SALDO,
        [CANTIDAD] = @CANTIDAD,
        [CCOSTOS] = @CCOSTOS,
        [VALOR] = @VALOR,
        [TARIFAIVA] = @TARIFAIVA,
        [SERIE] = @SERIE,
        [ROLLO] = @ROLLO,
        [OBSERVACION] = @OBSERVACION,
        [FACTURA] = @FACTURA,
        [ENSAMBLADO] = @ENSAMBLADO,
        [DESCUENTO] = @DESCUENTO
    WHERE [ID] = @ID
END
GO

-- proc_DetallesEntradasAjustesDelete: Delete of DetallesEntradasAjustes (_DetallesEntradasAjustes)
CREATE PROCEDURE [proc_DetallesEntradasAjustesDelete]
(
    @ID int
)
AS
BEGIN
    DELETE FROM [DetallesEntradasAjustes]
    WHERE [ID] = @ID
END
GO

-- proc_DetallesFormatoAuditoriasDocumentacionSgcLoadAll: LoadAll of DetallesFormatoAuditoriasDocumentacionSgc (_DetallesFormatoAuditoriasDocumentacionSgc)
CREATE PROCEDURE [proc_DetallesFormatoAuditoriasDocumentacionSgcLoadAll]
AS
BEGIN
    SELECT [Id], [Consecutivo], [CodigoDocumento], [TipoDocumento], [CambiosVersionVigenteIdentificados], [DiligenciaTodosSusCampos], [GeneraCantidadRegistrosRequeridos], [AlmacenaManeraAdecuada], [LegibleFacilIdentificable], [VersionActualLugarUso], [AprobadoRevisado], [Observaciones]
    FROM [DetallesFormatoAuditoriasDocumentacionSgc]
END
GO

-- proc_DetallesFormatoAuditoriasDocumentacionSgcLoadByPrimaryKey: LoadByPrimaryKey of DetallesFormatoAuditoriasDocumentacionSgc (_DetallesFormatoAuditoriasDocumentacionSgc)
CREATE PROCEDURE [proc_DetallesFormatoAuditoriasDocumentacionSgcLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Consecutivo], [CodigoDocumento], [TipoDocumento], [CambiosVersionVigenteIdentificados], [DiligenciaTodosSusCampos], [GeneraCantidadRegistrosRequeridos], [AlmacenaManeraAdecuada], [LegibleFacilIdentificable], [VersionActualLugarUso], [AprobadoRevisado], [Observaciones]
    FROM [DetallesFormatoAuditoriasDocumentacionSgc]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesFormatoAuditoriasDocumentacionSgcInsert: Insert of DetallesFormatoAuditoriasDocumentacionSgc (_DetallesFormatoAuditoriasDocumentacionSgc)
CREATE PROCEDURE [proc_DetallesFormatoAuditoriasDocumentacionSgcInsert]
(
    @Id int OUTPUT,
    @Consecutivo int,
    @CodigoDocumento varchar(4000),
    @TipoDocumento varchar(4000),
    @CambiosVersionVigenteIdentificados varchar(4000),
    @DiligenciaTodosSusCampos varchar(4000),
    @GeneraCantidadRegistrosRequeridos varchar(4000),
    @AlmacenaManeraAdecuada varchar(4000),
    @LegibleFacilIdentificable varchar(4000),
    @VersionActualLugarUso varchar(4000),
    @AprobadoRevisado varchar(4000),
    @Observaciones varchar(4000)
)
AS
BEGIN
    INSERT INTO [DetallesFormatoAuditoriasDocumentacionSgc] ([Consecutivo], [CodigoDocumento], [TipoDocumento], [CambiosVersionVigenteIdentificados], [DiligenciaTodosSusCampos], [GeneraCantidadRegistrosRequeridos], [AlmacenaManeraAdecuada], [LegibleFacilIdentificable], [VersionActualLugarUso], [AprobadoRevisado], [Observaciones])
    VALUES (@Consecutivo, @CodigoDocumento, @TipoDocumento, @CambiosVersionVigenteIdentificados, @DiligenciaTodosSusCampos, @GeneraCantidadRegistrosRequeridos, @AlmacenaManeraAdecuada, @LegibleFacilIdentificable, @VersionActualLugarUso, @AprobadoRevisado, @Observaciones)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_DetallesFormatoAuditoriasDocumentacionSgcUpdate: Update of DetallesFormatoAuditoriasDocumentacionSgc (_DetallesFormatoAuditoriasDocumentacionSgc)
CREATE PROCEDURE [proc_DetallesFormatoAuditoriasDocumentacionSgcUpdate]
(
    @Id int,
    @Consecutivo int,
    @CodigoDocumento varchar(4000),
    @TipoDocumento varchar(4000),
    @CambiosVersionVigenteIdentificados varchar(4000),
    @DiligenciaTodosSusCampos varchar(4000),
    @GeneraCantidadRegistrosRequeridos varchar(4000),
    @AlmacenaManeraAdecuada varchar(4000),
    @LegibleFacilIdentificable varchar(4000),
    @VersionActualLugarUso varchar(4000),
    @AprobadoRevisado varchar(4000),
    @Observaciones varchar(4000)
)
AS
BEGIN
    UPDATE [DetallesFormatoAuditoriasDocumentacionSgc]
    SET [Consecutivo] = @Consecutivo,
        [CodigoDocumento] = @CodigoDocumento,
        [TipoDocumento] = @TipoDocumento,
        [CambiosVersionVigenteIdentificados] = @CambiosVersionVigenteIdentificados,
        [DiligenciaTodosSusCampos] = @DiligenciaTodosSusCampos,
        [GeneraCantidadRegistrosRequeridos] = @GeneraCantidadRegistrosRequeridos,
        [AlmacenaManeraAdecuada] = @AlmacenaManeraAdecuada,
        [LegibleFacilIdentificable] = @LegibleFacilIdentificable,
        [VersionActualLugarUso] = @VersionActualLugarUso,
        [AprobadoRevisado] = @AprobadoRevisado,
        [Observaciones] = @Observaciones
    WHERE [Id] = @Id
END
GO

-- proc_DetallesFormatoAuditoriasDocumentacionSgcDelete: Delete of DetallesFormatoAuditoriasDocumentacionSgc (_DetallesFormatoAuditoriasDocumentacionSgc)
CREATE PROCEDURE [proc_DetallesFormatoAuditoriasDocumentacionSgcDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [DetallesFormatoAuditoriasDocumentacionSgc]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesOrdenesComprasLoadAll: LoadAll of DetallesOrdenesCompras (_DetallesOrdenesCompras)
CREATE PROCEDURE [proc_DetallesOrdenesComprasLoadAll]
AS
BEGIN
    SELECT [Id], [Consecutivo], [Temperatura], [BaseFotoCelda], [X], [Cantidad], [Total], [Observacion]
    FROM [DetallesOrdenesCompras]
END
GO

-- proc_DetallesOrdenesComprasLoadByPrimaryKey: LoadByPrimaryKey of DetallesOrdenesCompras (_DetallesOrdenesCompras)
CREATE PROCEDURE [proc_DetallesOrdenesComprasLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Consecutivo], [Temperatura], [BaseFotoCelda], [X], [Cantidad], [Total], [Observacion]
    FROM [DetallesOrdenesCompras]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesOrdenesComprasInsert: Insert of DetallesOrdenesCompras (_DetallesOrdenesCompras)
CREATE PROCEDURE [proc_DetallesOrdenesComprasInsert]
(
    @Id int OUTPUT,
    @Consecutivo int,
    @Temperatura decimal(18,2),
    @BaseFotoCelda varchar(4000),
    @X int,
    @Cantidad decimal(18,2),
    @Total decimal(18,2),
    @Observacion varchar(4000)
)
AS
BEGIN
    INSERT INTO [DetallesOrdenesCompras] ([Consecutivo], [Temperatura], [BaseFotoCelda], [X], [Cantidad], [Total], [Observacion])
    VALUES (@Consecutivo, @Temperatura, @BaseFotoCelda, @X, @Cantidad, @Total, @Observacion)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_DetallesOrdenesComprasUpdate: Update of DetallesOrdenesCompras (_DetallesOrdenesCompras)
CREATE PROCEDURE [proc_DetallesOrdenesComprasUpdate]
(
    @Id int,
    @Consecutivo int,
    @Temperatura decimal(18,2),
    @BaseFotoCelda varchar(4000),
    @X int,
    @Cantidad decimal(18,2),
    @Total decimal(18,2),
    @Observacion varchar(4000)
)
AS
BEGIN
    UPDATE [DetallesOrdenesCompras]
    SET [Consecutivo] = @Consecutivo,
        [Temperatura] = @Temperatura,
        [BaseFotoCelda] = @BaseFotoCelda,
        [X] = @X,
        [Cantidad] = @Cantidad,
        [Total] = @Total,
        [Observacion] = @Observacion
    WHERE [Id] = @Id
END
GO

-- proc_DetallesOrdenesComprasDelete: Delete of DetallesOrdenesCompras (_DetallesOrdenesCompras)
CREATE PROCEDURE [proc_DetallesOrdenesComprasDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [DetallesOrdenesCompras]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesOrdenProduccionInyeccionLoadAll: LoadAll of DetallesOrdenProduccionInyeccion (_DetallesOrdenProduccionInyeccion)
CREATE PROCEDURE [proc_DetallesOrdenProduccionInyeccionLoadAll]
AS
BEGIN
    SELECT [Id], [Consecutivo], [Fecha], [Cantidad], [Cedula]
    FROM [DetallesOrdenProduccionInyeccion]
END
GO

-- proc_DetallesOrdenProduccionInyeccionLoadByPrimaryKey: LoadByPrimaryKey of DetallesOrdenProduccionInyeccion (_DetallesOrdenProduccionInyeccion)
CREATE PROCEDURE [proc_DetallesOrdenProduccionInyeccionLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Consecutivo], [Fecha], [Cantidad], [Cedula]
    FROM [DetallesOrdenProduccionInyeccion]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesOrdenProduccionInyeccionInsert: Insert of DetallesOrdenProduccionInyeccion (_DetallesOrdenProduccionInyeccion)
CREATE PROCEDURE [proc_DetallesOrdenProduccionInyeccionInsert]
(
    @Id int OUTPUT,
    @Consecutivo int,
    @Fecha datetime,
    @Cantidad decimal(18,2),
    @Cedula varchar(20)
)
AS
BEGIN
    INSERT INTO [DetallesOrdenProduccionInyeccion] ([Consecutivo], [Fecha], [Cantidad], [Cedula])
    VALUES (@Consecutivo, @Fecha, @Cantidad, @Cedula)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_DetallesOrdenProduccionInyeccionUpdate: Update of DetallesOrdenProduccionInyeccion (_DetallesOrdenProduccionInyeccion)
CREATE PROCEDURE [proc_DetallesOrdenProduccionInyeccionUpdate]
(
    @Id int,
    @Consecutivo int,
    @Fecha datetime,
    @Cantidad decimal(18,2),
    @Cedula varchar(20)
)
AS
BEGIN
    UPDATE [DetallesOrdenProduccionInyeccion]
    SET [Consecutivo] = @Consecutivo,
        [Fecha] = @Fecha,
        [Cantidad] = @Cantidad,
        [Cedula] = @Cedula
    WHERE [Id] = @Id
END
GO

-- proc_DetallesOrdenProduccionInyeccionDelete: Delete of DetallesOrdenProduccionInyeccion (_DetallesOrdenProduccionInyeccion)
CREATE PROCEDURE [proc_DetallesOrdenProduccionInyeccionDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [DetallesOrdenProduccionInyeccion]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesPeticionesQuejasReclamosLoadAll: LoadAll of DetallesPeticionesQuejasReclamos (_DetallesPeticionesQuejasReclamos)
CREATE PROCEDURE [proc_DetallesPeticionesQuejasReclamosLoadAll]
AS
BEGIN
    SELECT [Id], [Consecutivo], [FuentePQR], [Cargo], [Nombre]
    FROM [DetallesPeticionesQuejasReclamos]
END
GO

-- proc_DetallesPeticionesQuejasReclamosLoadByPrimaryKey: LoadByPrimaryKey of DetallesPeticionesQuejasReclamos (_DetallesPeticionesQuejasReclamos)
CREATE PROCEDURE [proc_DetallesPeticionesQuejasReclamosLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Consecutivo], [FuentePQR], [Cargo], [Nombre]
    FROM [DetallesPeticionesQuejasReclamos]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesPeticionesQuejasReclamosInsert: Insert of DetallesPeticionesQuejasReclamos (_DetallesPeticionesQuejasReclamos)
CREATE PROCEDURE [proc_DetallesPeticionesQuejasReclamosInsert]
(
    @Id int OUTPUT,
    @Consecutivo int,
    @FuentePQR varchar(400),
    @Cargo varchar(4000),
    @Nombre varchar(4000)
)
AS
BEGIN
    INSERT INTO [DetallesPeticionesQuejasReclamos] ([Consecutivo], [FuentePQR], [Cargo], [Nombre])
    VALUES (@Consecutivo, @FuentePQR, @Cargo, @Nombre)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_DetallesPeticionesQuejasReclamosUpdate: Update of DetallesPeticionesQuejasReclamos (_DetallesPeticionesQuejasReclamos)
CREATE PROCEDURE [proc_DetallesPeticionesQuejasReclamosUpdate]
(
    @Id int,
    @Consecutivo int,
    @FuentePQR varchar(400),
    @Cargo varchar(4000),
    @Nombre varchar(4000)
)
AS
BEGIN
    UPDATE [DetallesPeticionesQuejasReclamos]
    SET [Consecutivo] = @Consecutivo,
        [FuentePQR] = @FuentePQR,
        [Cargo] = @Cargo,
        [Nombre] = @Nombre
    WHERE [Id] = @Id
END
GO

-- proc_DetallesPeticionesQuejasReclamosDelete: Delete of DetallesPeticionesQuejasReclamos (_DetallesPeticionesQuejasReclamos)
CREATE PROCEDURE [proc_DetallesPeticionesQuejasReclamosDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [DetallesPeticionesQuejasReclamos]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesPlanCreditoLoadAll: LoadAll of DetallesPlanCredito (_DetallesPlanCredito)
CREATE PROCEDURE [proc_DetallesPlanCreditoLoadAll]
AS
BEGIN
    SELECT [Id], [Numero], [NumeroCuota], [Valor], [Fecha], [SaldoAnterior], [ValorPagado], [Interes], [Anticipo], [ReciboCaja]
    FROM [DetallesPlanCredito]
END
GO

-- proc_DetallesPlanCreditoLoadByPrimaryKey: LoadByPrimaryKey of DetallesPlanCredito (_DetallesPlanCredito)
CREATE PROCEDURE [proc_DetallesPlanCreditoLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Numero], [NumeroCuota], [Valor], [Fecha], [SaldoAnterior], [ValorPagado], [Interes], [Anticipo], [ReciboCaja]
    FROM [DetallesPlanCredito]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesPlanCreditoInsert: Insert of DetallesPlanCredito (_DetallesPlanCredito)
CREATE PROCEDURE [proc_DetallesPlanCreditoInsert]
(
    @Id int OUTPUT,
    @Numero varchar(20),
    @NumeroCuota int,
    @Valor decimal(18,2),
    @Fecha datetime,
    @SaldoAnterior decimal(18,2),
    @ValorPagado decimal(18,2),
    @Interes decimal(18,2),
    @Anticipo decimal(18,2),
    @ReciboCaja varchar(20)
)
AS
BEGIN
    INSERT INTO [DetallesPlanCredito] ([Numero], [NumeroCuota], [Valor], [Fecha], [SaldoAnterior], [ValorPagado], [Interes], [Anticipo], [ReciboCaja])
    VALUES (@Numero, @NumeroCuota, @Valor, @Fecha, @SaldoAnterior, @ValorPagado, @Interes, @Anticipo, @ReciboCaja)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_DetallesPlanCreditoUpdate: Update of DetallesPlanCredito (_DetallesPlanCredito)
CREATE PROCEDURE [proc_DetallesPlanCreditoUpdate]
(
    @Id int,
    @Numero varchar(20),
    @NumeroCuota int,
    @Valor decimal(18,2),
    @Fecha datetime,
    @SaldoAnterior decimal(18,2),
    @ValorPagado decimal(18,2),
    @Interes decimal(18,2),
    @Anticipo decimal(18,2),
    @ReciboCaja varchar(20)
)
AS
BEGIN
    UPDATE [DetallesPlanCredito]
    SET [Numero] = @Numero,
        [NumeroCuota] = @NumeroCuota,
        [Valor] = @Valor,
        [Fecha] = @Fecha,
        [SaldoAnterior] = @SaldoAnterior,
        [ValorPagado] = @ValorPagado,
        [Interes] = @Interes,
        [Anticipo] = @Anticipo,
        [ReciboCaja] = @ReciboCaja
    WHERE [Id] = @Id
END
GO

-- proc_DetallesPlanCreditoDelete: Delete of DetallesPlanCredito (_DetallesPlanCredito)
CREATE PROCEDURE [proc_DetallesPlanCreditoDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [DetallesPlanCredito]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesPlanillaControlFotoCeldaLoadAll: LoadAll of DetallesPlanillaControlFotoCelda (_DetallesPlanillaControlFotoCelda)
CREATE PROCEDURE [proc_DetallesPlanillaControlFotoCeldaLoadAll]
AS
BEGIN
    SELECT [Id], [Consecutivo], [Empresa], [NumeroOrden], [QuienRecibe], [Estado], [Fecha], [NumeroCajas], [Firma]
    FROM [DetallesPlanillaControlFotoCelda]
END
GO

-- proc_DetallesPlanillaControlFotoCeldaLoadByPrimaryKey: LoadByPrimaryKey of DetallesPlanillaControlFotoCelda (_DetallesPlanillaControlFotoCelda)
CREATE PROCEDURE [proc_DetallesPlanillaControlFotoCeldaLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Consecutivo], [Empresa], [NumeroOrden], [QuienRecibe], [Estado], [Fecha], [NumeroCajas], [Firma]
    FROM [DetallesPlanillaControlFotoCelda]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesPlanillaControlFotoCeldaInsert: Insert of DetallesPlanillaControlFotoCelda (_DetallesPlanillaControlFotoCelda)
CREATE PROCEDURE [proc_DetallesPlanillaControlFotoCeldaInsert]
(
    @Id int OUTPUT,
    @Consecutivo int,
    @Empresa varchar(20),
    @NumeroOrden varchar(4000),
    @QuienRecibe varchar(4000),
    @Estado varchar(4000),
    @Fecha datetime,
    @NumeroCajas decimal(18,2),
    @Firma varchar(4000)
)
AS
BEGIN
    INSERT INTO [DetallesPlanillaControlFotoCelda] ([Consecutivo], [Empresa], [NumeroOrden], [QuienRecibe], [Estado], [Fecha], [NumeroCajas], [Firma])
    VALUES (@Consecutivo, @Empresa, @NumeroOrden, @QuienRecibe, @Estado, @Fecha, @NumeroCajas, @Firma)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_DetallesPlanillaControlFotoCeldaUpdate: Update of DetallesPlanillaControlFotoCelda (_DetallesPlanillaControlFotoCelda)
CREATE PROCEDURE [proc_DetallesPlanillaControlFotoCeldaUpdate]
(
    @Id int,
    @Consecutivo int,
    @Empresa varchar(20),
    @NumeroOrden varchar(4000),
    @QuienRecibe varchar(4000),
    @Estado varchar(4000),
    @Fecha datetime,
    @NumeroCajas decimal(18,2),
    @Firma varchar(4000)
)
AS
BEGIN
    UPDATE [DetallesPlanillaControlFotoCelda]
    SET [Consecutivo] = @Consecutivo,
        [Empresa] = @Empresa,
        [NumeroOrden] = @NumeroOrden,
        [QuienRecibe] = @QuienRecibe,
        [Estado] = @Estado,
        [Fecha] = @Fecha,
        [NumeroCajas] = @NumeroCajas,
        [Firma] = @Firma
    WHERE [Id] = @Id
END
GO

-- proc_DetallesPlanillaControlFotoCeldaDelete: Delete of DetallesPlanillaControlFotoCelda (_DetallesPlanillaControlFotoCelda)
CREATE PROCEDURE [proc_DetallesPlanillaControlFotoCeldaDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [DetallesPlanillaControlFotoCelda]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesPlanSepareLoadAll: LoadAll of DetallesPlanSepare (_DetallesPlanSepare)
CREATE PROCEDURE [proc_DetallesPlanSepareLoadAll]
AS
BEGIN
    SELECT [Id], [Numero]
    FROM [DetallesPlanSepare]
END
GO

-- proc_DetallesPlanSepareLoadByPrimaryKey: LoadByPrimaryKey of DetallesPlanSepare (_DetallesPlanSepare)
CREATE PROCEDURE [proc_DetallesPlanSepareLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Numero]
    FROM [DetallesPlanSepare]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesPlanSepareInsert: Insert of DetallesPlanSepare (_DetallesPlanSepare)
CREATE PROCEDURE [proc_DetallesPlanSepareInsert]
(
    @Id int OUTPUT,
    @Numero varchar(20)
)
AS
BEGIN
    INSERT INTO [DetallesPlanSepare] ([Numero])
    VALUES (@Numero)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_DetallesPlanSepareUpdate: Update of DetallesPlanSepare (_DetallesPlanSepare)
CREATE PROCEDURE [proc_DetallesPlanSepareUpdate]
(
    @Id int,
    @Numero varchar(20)
)
AS
BEGIN
    UPDATE [DetallesPlanSepare]
    SET [Numero] = @Numero
    WHERE [Id] = @Id
END
GO

-- proc_DetallesPlanSepareDelete: Delete of DetallesPlanSepare (_DetallesPlanSepare)
CREATE PROCEDURE [proc_DetallesPlanSepareDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [DetallesPlanSepare]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesRegistroProductoNoConformeLoadAll: LoadAll of DetallesRegistroProductoNoConforme (_DetallesRegistroProductoNoConforme)
CREATE PROCEDURE [proc_DetallesRegistroProductoNoConformeLoadAll]
AS
BEGIN
    SELECT [Id], [Consecutivo], [Fecha], [Persona], [Proceso], [Descripcion], [Cantidad], [Disposicion], [Observaciones]
    FROM [DetallesRegistroProductoNoConforme]
END
GO

-- proc_DetallesRegistroProductoNoConformeLoadByPrimaryKey: LoadByPrimaryKey of DetallesRegistroProductoNoConforme (_DetallesRegistroProductoNoConforme)
CREATE PROCEDURE [proc_DetallesRegistroProductoNoConformeLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Consecutivo], [Fecha], [Persona], [Proceso], [Descripcion], [Cantidad], [Disposicion], [Observaciones]
    FROM [DetallesRegistroProductoNoConforme]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesRegistroProductoNoConformeInsert: Insert of DetallesRegistroProductoNoConforme (_DetallesRegistroProductoNoConforme)
CREATE PROCEDURE [proc_DetallesRegistroProductoNoConformeInsert]
(
    @Id int OUTPUT,
    @Consecutivo int,
    @Fecha datetime,
    @Persona varchar(20),
    @Proceso varchar(255),
    @Descripcion varchar(4000),
    @Cantidad decimal(18,2),
    @Disposicion varchar(4000),
    @Observaciones varchar(4000)
)
AS
BEGIN
    INSERT INTO [DetallesRegistroProductoNoConforme] ([Consecutivo], [Fecha], [Persona], [Proceso], [Descripcion], [Cantidad], [Disposicion], [Observaciones])
    VALUES (@Consecutivo, @Fecha, @Persona, @Proceso, @Descripcion, @Cantidad, @Disposicion, @Observaciones)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_DetallesRegistroProductoNoConformeUpdate: Update of DetallesRegistroProductoNoConforme (_DetallesRegistroProductoNoConforme)
CREATE PROCEDURE [proc_DetallesRegistroProductoNoConformeUpdate]
(
    @Id int,
    @Consecutivo int,
    @Fecha datetime,
    @Persona varchar(20),
    @Proceso varchar(255),
    @Descripcion varchar(4000),
    @Cantidad decimal(18,2),
    @Disposicion varchar(4000),
    @Observaciones varchar(4000)
)
AS
BEGIN
    UPDATE [DetallesRegistroProductoNoConforme]
    SET [Consecutivo] = @Consecutivo,
        [Fecha] = @Fecha,
        [Persona] = @Persona,
        [Proceso] = @Proceso,
        [Descripcion] = @Descripcion,
        [Cantidad] = @Cantidad,
        [Disposicion] = @Disposicion,
        [Observaciones] = @Observaciones
    WHERE [Id] = @Id
END
GO

-- proc_DetallesRegistroProductoNoConformeDelete: Delete of DetallesRegistroProductoNoConforme (_DetallesRegistroProductoNoConforme)
CREATE PROCEDURE [proc_DetallesRegistroProductoNoConformeDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [DetallesRegistroProductoNoConforme]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesSalidasAjustesLoadAll: LoadAll of DetallesSalidasAjustes (_DetallesSalidasAjustes)
CREATE PROCEDURE [proc_DetallesSalidasAjustesLoadAll]
AS
BEGIN
    SELECT [NUMERO], [ANULADO], [ID], [CCOSTOS], [REFERENCIA], [DESCRIPCION], [CANTIDAD], [VALOR], [TARIFAIVA], [UNIDADMEDIDA], [PENDIENTE], [SALDOACTUAL], [ENSAMBLADO], [DESCUENTO], [CENTROCOSTOS]
    FROM [DetallesSalidasAjustes]
END
GO

-- proc_DetallesSalidasAjustesLoadByPrimaryKey: LoadByPrimaryKey of DetallesSalidasAjustes (_DetallesSalidasAjustes)
CREATE PROCEDURE [proc_DetallesSalidasAjustesLoadByPrimaryKey]
(
    @ID int
)
AS
BEGIN
    SELECT [NUMERO], [ANULADO], [ID], [CCOSTOS], [REFERENCIA], [DESCRIPCION], [CANTIDAD], [VALOR], [TARIFAIVA], [UNIDADMEDIDA], [PENDIENTE], [SALDOACTUAL], [ENSAMBLADO], [DESCUENTO], [CENTROCOSTOS]
    FROM [DetallesSalidasAjustes]
    WHERE [ID] = @ID
END
GO

-- proc_DetallesSalidasAjustesInsert: Insert of DetallesSalidasAjustes (_DetallesSalidasAjustes)
CREATE PROCEDURE [proc_DetallesSalidasAjustesInsert]
(
    @NUMERO int,
    @ANULADO int,
    @ID int OUTPUT,
    @CCOSTOS char(20),
    @REFERENCIA char(20),
    @DESCRIPCION varchar(40),
    @CANTIDAD decimal(18,2),
    @VALOR decimal(18,2),
    @TARIFAIVA decimal(18,2),
    @UNIDADMEDIDA char(15),
    @PENDIENTE decimal(18,2),
    @SALDOACTUAL decimal(18,2),
    @ENSAMBLADO int,
    @DESCUENTO decimal(18,2),
    @CENTROCOSTOS char(10)
)
AS
BEGIN
    INSERT INTO [DetallesSalidasAjustes] ([NUMERO], [ANULADO], [CCOSTOS], [REFERENCIA], [DESCRIPCION], [CANTIDAD], [VALOR], [TARIFAIVA], [UNIDADMEDIDA], [PENDIENTE], [SALDOACTUAL], [ENSAMBLADO], [DESCUENTO], [CENTROCOSTOS])
    VALUES (@NUMERO, @ANULADO, @CCOSTOS, @REFERENCIA, @DESCRIPCION, @CANTIDAD, @VALOR, @TARIFAIVA, @UNIDADMEDIDA, @PENDIENTE, @SALDOACTUAL, @ENSAMBLADO, @DESCUENTO, @CENTROCOSTOS)
    SET @ID = SCOPE_IDENTITY()
END
GO

-- proc_DetallesSalidasAjustesUpdate: Update of DetallesSalidasAjustes (_DetallesSalidasAjustes)
CREATE PROCEDURE [proc_DetallesSalidasAjustesUpdate]
(
    @NUMERO int,
    @ANULADO int,
    @ID int,
    @CCOSTOS char(20),
    @REFERENCIA char(20),
    @DESCRIPCION varchar(40),
    @CANTIDAD decimal(18,2),
    @VALOR decimal(18,2),
    @TARIFAIVA decimal(18,2),
    @UNIDADMEDIDA char(15),
    @PENDIENTE decimal(18,2),
    @SALDOACTUAL decimal(18,2),
    @ENSAMBLADO int,
    @DESCUENTO decimal(18,2),
    @CENTROCOSTOS char(10)
)
AS
BEGIN
    UPDATE [DetallesSalidasAjustes]
    SET [NUMERO] = @NUMERO,
        [ANULADO] = @ANULADO,
        [CCOSTOS] = @CCOSTOS,
        [REFERENCIA] = @REFERENCIA,
        [DESCRIPCION] = @DESCRIPCION,
        [CANTIDAD] = @CANTIDAD,
        [VALOR] = @VALOR,
        [TARIFAIVA] = @TARIFAIVA,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [PENDIENTE] = @PENDIENTE,
        [SALDOACTUAL] = @SALDOACTUAL,
        [ENSAMBLADO] = @ENSAMBLADO,
        [DESCUENTO] = @DESCUENTO,
        [CENTROCOSTOS] = @CENTROCOSTOS
    WHERE [ID] = @ID
END
GO

-- proc_DetallesSalidasAjustesDelete: Delete of DetallesSalidasAjustes (_DetallesSalidasAjustes)
CREATE PROCEDURE [proc_DetallesSalidasAjustesDelete]
(
    @ID int
)
AS
BEGIN
    DELETE FROM [DetallesSalidasAjustes]
    WHERE [ID] = @ID
END
GO

-- proc_DetallesTabulacionEvaluacionProveedoresLoadAll: LoadAll of DetallesTabulacionEvaluacionProveedores (_DetallesTabulacionEvaluacionProveedores)
CREATE PROCEDURE [proc_DetallesTabulacionEvaluacionProveedoresLoadAll]
AS
BEGIN
    SELECT [Id], [Consecutivo], [Nit], [Empresa], [FechaUltimaEvaluacion], [Porcentaje], [Observaciones]
    FROM [DetallesTabulacionEvaluacionProveedores]
END
GO

-- proc_DetallesTabulacionEvaluacionProveedoresLoadByPrimaryKey: LoadByPrimaryKey of DetallesTabulacionEvaluacionProveedores (_DetallesTabulacionEvaluacionProveedores)
CREATE PROCEDURE [proc_DetallesTabulacionEvaluacionProveedoresLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Consecutivo], [Nit], [Empresa], [FechaUltimaEvaluacion], [Porcentaje], [Observaciones]
    FROM [DetallesTabulacionEvaluacionProveedores]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesTabulacionEvaluacionProveedoresInsert: Insert of DetallesTabulacionEvaluacionProveedores (_DetallesTabulacionEvaluacionProveedores)
CREATE PROCEDURE [proc_DetallesTabulacionEvaluacionProveedoresInsert]
(
    @Id int OUTPUT,
    @Consecutivo int,
    @Nit varchar(20),
    @Empresa varchar(4000),
    @FechaUltimaEvaluacion datetime,
    @Porcentaje decimal(18,2),
    @Observaciones varchar(4000)
)
AS
BEGIN
    INSERT INTO [DetallesTabulacionEvaluacionProveedores] ([Consecutivo], [Nit], [Empresa], [FechaUltimaEvaluacion], [Porcentaje], [Observaciones])
    VALUES (@Consecutivo, @Nit, @Empresa, @FechaUltimaEvaluacion, @Porcentaje, @Observaciones)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_DetallesTabulacionEvaluacionProveedoresUpdate: Update of DetallesTabulacionEvaluacionProveedores (_DetallesTabulacionEvaluacionProveedores)
CREATE PROCEDURE [proc_DetallesTabulacionEvaluacionProveedoresUpdate]
(
    @Id int,
    @Consecutivo int,
    @Nit varchar(20),
    @Empresa varchar(4000),
    @FechaUltimaEvaluacion datetime,
    @Porcentaje decimal(18,2),
    @Observaciones varchar(4000)
)
AS
BEGIN
    UPDATE [DetallesTabulacionEvaluacionProveedores]
    SET [Consecutivo] = @Consecutivo,
        [Nit] = @Nit,
        [Empresa] = @Empresa,
        [FechaUltimaEvaluacion] = @FechaUltimaEvaluacion,
        [Porcentaje] = @Porcentaje,
        [Observaciones] = @Observaciones
    WHERE [Id] = @Id
END
GO

-- proc_DetallesTabulacionEvaluacionProveedoresDelete: Delete of DetallesTabulacionEvaluacionProveedores (_DetallesTabulacionEvaluacionProveedores)
CREATE PROCEDURE [proc_DetallesTabulacionEvaluacionProveedoresDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [DetallesTabulacionEvaluacionProveedores]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesVerificacionConductorEstañadoLoadAll: LoadAll of DetallesVerificacionConductorEstañado (_DetallesVerificacionConductorEstañado)
CREATE PROCEDURE [proc_DetallesVerificacionConductorEstañadoLoadAll]
AS
BEGIN
    SELECT [Id], [Consecutivo], [Fecha], [Hora], [Punta1L], [Punta2L], [Punta1D], [Punta2D], [Responsable]
    FROM [DetallesVerificacionConductorEstañado]
END
GO

-- proc_DetallesVerificacionConductorEstañadoLoadByPrimaryKey: LoadByPrimaryKey of DetallesVerificacionConductorEstañado (_DetallesVerificacionConductorEstañado)
CREATE PROCEDURE [proc_DetallesVerificacionConductorEstañadoLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Consecutivo], [Fecha], [Hora], [Punta1L], [Punta2L], [Punta1D], [Punta2D], [Responsable]
    FROM [DetallesVerificacionConductorEstañado]
    WHERE [Id] = @Id
END
GO

-- proc_DetallesVerificacionConductorEstañadoInsert: Insert of DetallesVerificacionConductorEstañado (_DetallesVerificacionConductorEstañado)
CREATE PROCEDURE [proc_DetallesVerificacionConductorEstañadoInsert]
(
    @Id int OUTPUT,
    @Consecutivo int,
    @Fecha datetime,
    @Hora datetime,
    @Punta1L varchar(20),
    @Punta2L varchar(20),
    @Punta1D varchar(20),
    @Punta2D varchar(20),
    @Responsable varchar(20)
)
AS
BEGIN
    INSERT INTO [DetallesVerificacionConductorEstañado] ([Consecutivo], [Fecha], [Hora], [Punta1L], [Punta2L], [Punta1D], [Punta2D], [Responsable])
    VALUES (@Consecutivo, @Fecha, @Hora, @Punta1L, @Punta2L, @Punta1D, @Punta2D, @Responsable)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_DetallesVerificacionConductorEstañadoUpdate: Update of DetallesVerificacionConductorEstañado (_DetallesVerificacionConductorEstañado)
CREATE PROCEDURE [proc_DetallesVerificacionConductorEstañadoUpdate]
(
    @Id int,
    @Consecutivo int,
    @Fecha datetime,
    @Hora datetime,
    @Punta1L varchar(20),
    @Punta2L varchar(20),
    @Punta1D varchar(20),
    @Punta2D varchar(20),
    @Responsable varchar(20)
)
AS
BEGIN
    UPDATE [DetallesVerificacionConductorEstañado]
    SET [Consecutivo] = @Consecutivo,
        [Fecha] = @Fecha,
        [Hora] = @Hora,
        [Punta1L] = @Punta1L,
        [Punta2L] = @Punta2L,
        [Punta1D] = @Punta1D,
        [Punta2D] = @Punta2D,
        [Responsable] = @Responsable
    WHERE [Id] = @Id
END
GO

-- proc_DetallesVerificacionConductorEstañadoDelete: Delete of DetallesVerificacionConductorEstañado (_DetallesVerificacionConductorEstañado)
CREATE PROCEDURE [proc_DetallesVerificacionConductorEstañadoDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [DetallesVerificacionConductorEstañado]
    WHERE [Id] = @Id
END
GO

-- proc_dev_comp1_2000LoadAll: LoadAll of dev_comp1_2000 (_dev_comp1_2000)
CREATE PROCEDURE [proc_dev_comp1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [mes], [espera], [anulado], [fecha], [nit], [factura], [bodega], [valor], [iva], [descuento], [retefuente], [codigoretencion], [compra], [retencionica], [anticipoiva], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [RETENCIONIVA], [BASEIVA], [NUM_DOC_ESPERA], [ZONA]
    FROM [dev_comp1_2000]
END
GO

-- proc_dev_comp1_2000LoadByPrimaryKey: LoadByPrimaryKey of dev_comp1_2000 (_dev_comp1_2000)
CREATE PROCEDURE [proc_dev_comp1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [mes], [espera], [anulado], [fecha], [nit], [factura], [bodega], [valor], [iva], [descuento], [retefuente], [codigoretencion], [compra], [retencionica], [anticipoiva], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [RETENCIONIVA], [BASEIVA], [NUM_DOC_ESPERA], [ZONA]
    FROM [dev_comp1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_dev_comp1_2000Insert: Insert of dev_comp1_2000 (_dev_comp1_2000)
CREATE PROCEDURE [proc_dev_comp1_2000Insert]
(
    @Numero char(12),
    @Mes char(6),
    @Espera int,
    @Anulado int,
    @Fecha datetime,
    @Nit char(20),
    @Factura char(12),
    @Bodega char(3),
    @Valor decimal(18,2),
    @Iva decimal(18,2),
    @Descuento decimal(18,2),
    @Retefuente decimal(18,2),
    @Codigoretencion char(2),
    @Compra varchar(12),
    @Retencionica decimal(18,2),
    @Anticipoiva decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @RETENCIONIVA decimal(18,2),
    @BASEIVA decimal(18,2),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    INSERT INTO [dev_comp1_2000] ([numero], [mes], [espera], [anulado], [fecha], [nit], [factura], [bodega], [valor], [iva], [descuento], [retefuente], [codigoretencion], [compra], [retencionica], [anticipoiva], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [RETENCIONIVA], [BASEIVA], [NUM_DOC_ESPERA], [ZONA])
    VALUES (@Numero, @Mes, @Espera, @Anulado, @Fecha, @Nit, @Factura, @Bodega, @Valor, @Iva, @Descuento, @Retefuente, @Codigoretencion, @Compra, @Retencionica, @Anticipoiva, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @RETENCIONIVA, @BASEIVA, @NUM_DOC_ESPERA, @ZONA)
END
GO

-- proc_dev_comp1_2000Update: Update of dev_comp1_2000 (_dev_comp1_2000)
CREATE PROCEDURE [proc_dev_comp1_2000Update]
(
    @Numero char(12),
    @Mes char(6),
    @Espera int,
    @Anulado int,
    @Fecha datetime,
    @Nit char(20),
    @Factura char(12),
    @Bodega char(3),
    @Valor decimal(18,2),
    @Iva decimal(18,2),
    @Descuento decimal(18,2),
    @Retefuente decimal(18,2),
    @Codigoretencion char(2),
    @Compra varchar(12),
    @Retencionica decimal(18,2),
    @Anticipoiva decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @RETENCIONIVA decimal(18,2),
    @BASEIVA decimal(18,2),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    UPDATE [dev_comp1_2000]
    SET [mes] = @Mes,
        [espera] = @Espera,
        [anulado] = @Anulado,
        [fecha] = @Fecha,
        [nit] = @Nit,
        [factura] = @Factura,
        [bodega] = @Bodega,
        [valor] = @Valor,
        [iva] = @Iva,
        [descuento] = @Descuento,
        [retefuente] = @Retefuente,
        [codigoretencion] = @Codigoretencion,
        [compra] = @Compra,
        [retencionica] = @Retencionica,
        [anticipoiva] = @Anticipoiva,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [RETENCIONIVA] = @RETENCIONIVA,
        [BASEIVA] = @BASEIVA,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA
    WHERE [numero] = @Numero
END
GO

-- proc_dev_comp1_2000Delete: Delete of dev_comp1_2000 (_dev_comp1_2000)
CREATE PROCEDURE [proc_dev_comp1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [dev_comp1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_dev_comp2_2000LoadAll: LoadAll of dev_comp2_2000 (_dev_comp2_2000)
CREATE PROCEDURE [proc_dev_comp2_2000LoadAll]
AS
BEGIN
    SELECT [id], [anulado], [numero], [referencia], [descripcion], [valor], [cantidad], [descuento], [tarifaiva], [numeropedido], [numeroentrada], [ccostos], [UNIDADMEDIDA], [ENSAMBLADO]
    FROM [dev_comp2_2000]
END
GO

-- proc_dev_comp2_2000LoadByPrimaryKey: LoadByPrimaryKey of dev_comp2_2000 (_dev_comp2_2000)
CREATE PROCEDURE [proc_dev_comp2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [id], [anulado], [numero], [referencia], [descripcion], [valor], [cantidad], [descuento], [tarifaiva], [numeropedido], [numeroentrada], [ccostos], [UNIDADMEDIDA], [ENSAMBLADO]
    FROM [dev_comp2_2000]
    WHERE [id] = @Id
END
GO

-- proc_dev_comp2_2000Insert: Insert of dev_comp2_2000 (_dev_comp2_2000)
CREATE PROCEDURE [proc_dev_comp2_2000Insert]
(
    @Id int OUTPUT,
    @Anulado int,
    @Numero char(12),
    @Referencia char(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Descuento decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Numeropedido varchar(12),
    @Numeroentrada varchar(12),
    @Ccostos varchar(20),
    @UNIDADMEDIDA char(15),
    @ENSAMBLADO int
)
AS
BEGIN
    INSERT INTO [dev_comp2_2000] ([anulado], [numero], [referencia], [descripcion], [valor], [cantidad], [descuento], [tarifaiva], [numeropedido], [numeroentrada], [ccostos], [UNIDADMEDIDA], [ENSAMBLADO])
    VALUES (@Anulado, @Numero, @Referencia, @Descripcion, @Valor, @Cantidad, @Descuento, @Tarifaiva, @Numeropedido, @Numeroentrada, @Ccostos, @UNIDADMEDIDA, @ENSAMBLADO)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_dev_comp2_2000Update: Update of dev_comp2_2000 (_dev_comp2_2000)
CREATE PROCEDURE [proc_dev_comp2_2000Update]
(
    @Id int,
    @Anulado int,
    @Numero char(12),
    @Referencia char(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Descuento decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Numeropedido varchar(12),
    @Numeroentrada varchar(12),
    @Ccostos varchar(20),
    @UNIDADMEDIDA char(15),
    @ENSAMBLADO int
)
AS
BEGIN
    UPDATE [dev_comp2_2000]
    SET [anulado] = @Anulado,
        [numero] = @Numero,
        [referencia] = @Referencia,
        [descripcion] = @Descripcion,
        [valor] = @Valor,
        [cantidad] = @Cantidad,
        [descuento] = @Descuento,
        [tarifaiva] = @Tarifaiva,
        [numeropedido] = @Numeropedido,
        [numeroentrada] = @Numeroentrada,
        [ccostos] = @Ccostos,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [ENSAMBLADO] = @ENSAMBLADO
    WHERE [id] = @Id
END
GO

-- proc_dev_comp2_2000Delete: Delete of dev_comp2_2000 (_dev_comp2_2000)
CREATE PROCEDURE [proc_dev_comp2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [dev_comp2_2000]
    WHERE [id] = @Id
END
GO

-- proc_dev_fac1_2000LoadAll: LoadAll of dev_fac1_2000 (_dev_fac1_2000)
CREATE PROCEDURE [proc_dev_fac1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [mes], [anulado], [fecha], [nit], [vendedor], [factura], [valor], [descuento], [codigoretencion], [retefuente], [iva], [bodega], [espera], [anticipoiva], [retencionica], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA], [nocartera]
    FROM [dev_fac1_2000]
END
GO

-- proc_dev_fac1_2000LoadByPrimaryKey: LoadByPrimaryKey of dev_fac1_2000 (_dev_fac1_2000)
CREATE PROCEDURE [proc_dev_fac1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [mes], [anulado], [fecha], [nit], [vendedor], [factura], [valor], [descuento], [codigoretencion], [retefuente], [iva], [bodega], [espera], [anticipoiva], [retencionica], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA], [nocartera]
    FROM [dev_fac1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_dev_fac1_2000Insert: Insert of dev_fac1_2000 (_dev_fac1_2000)
CREATE PROCEDURE [proc_dev_fac1_2000Insert]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Fecha datetime,
    @Nit char(20),
    @Vendedor char(4),
    @Factura char(12),
    @Valor decimal(18,2),
    @Descuento decimal(18,2),
    @Codigoretencion char(3),
    @Retefuente decimal(18,2),
    @Iva decimal(18,2),
    @Bodega char(3),
    @Espera int,
    @Anticipoiva decimal(18,2),
    @Retencionica decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3),
    @Nocartera int
)
AS
BEGIN
    INSERT INTO [dev_fac1_2000] ([numero], [mes], [anulado], [fecha], [nit], [vendedor], [factura], [valor], [descuento], [codigoretencion], [retefuente], [iva], [bodega], [espera], [anticipoiva], [retencionica], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA], [nocartera])
    VALUES (@Numero, @Mes, @Anulado, @Fecha, @Nit, @Vendedor, @Factura, @Valor, @Descuento, @Codigoretencion, @Retefuente, @Iva, @Bodega, @Espera, @Anticipoiva, @Retencionica, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @NUM_DOC_ESPERA, @ZONA, @Nocartera)
END
GO

-- proc_dev_fac1_2000Update: Update of dev_fac1_2000 (_dev_fac1_2000)
CREATE PROCEDURE [proc_dev_fac1_2000Update]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Fecha datetime,
    @Nit char(20),
    @Vendedor char(4),
    @Factura char(12),
    @Valor decimal(18,2),
    @Descuento decimal(18,2),
    @Codigoretencion char(3),
    @Retefuente decimal(18,2),
    @Iva decimal(18,2),
    @Bodega char(3),
    @Espera int,
    @Anticipoiva decimal(18,2),
    @Retencionica decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3),
    @Nocartera int
)
AS
BEGIN
    UPDATE [dev_fac1_2000]
    SET [mes] = @Mes,
        [anulado] = @Anulado,
        [fecha] = @Fecha,
        [nit] = @Nit,
        [vendedor] = @Vendedor,
        [factura] = @Factura,
        [valor] = @Valor,
        [descuento] = @Descuento,
        [codigoretencion] = @Codigoretencion,
        [retefuente] = @Retefuente,
        [iva] = @Iva,
        [bodega] = @Bodega,
        [espera] = @Espera,
        [anticipoiva] = @Anticipoiva,
        [retencionica] = @Retencionica,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA,
        [nocartera] = @Nocartera
    WHERE [numero] = @Numero
END
GO

-- proc_dev_fac1_2000Delete: Delete of dev_fac1_2000 (_dev_fac1_2000)
CREATE PROCEDURE [proc_dev_fac1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [dev_fac1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_dev_fac2_2000LoadAll: LoadAll of dev_fac2_2000 (_dev_fac2_2000)
CREATE PROCEDURE [proc_dev_fac2_2000LoadAll]
AS
BEGIN
    SELECT [id], [numero], [referencia], [descripcion], [valor], [cantidad], [descuento], [tarifaiva], [ensamblado], [anulado], [numeroremision], [numeropedido], [ccostos], [UNIDADMEDIDA]
    FROM [dev_fac2_2000]
END
GO

-- proc_dev_fac2_2000LoadByPrimaryKey: LoadByPrimaryKey of dev_fac2_2000 (_dev_fac2_2000)
CREATE PROCEDURE [proc_dev_fac2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [id], [numero], [referencia], [descripcion], [valor], [cantidad], [descuento], [tarifaiva], [ensamblado], [anulado], [numeroremision], [numeropedido], [ccostos], [UNIDADMEDIDA]
    FROM [dev_fac2_2000]
    WHERE [id] = @Id
END
GO

-- proc_dev_fac2_2000Insert: Insert of dev_fac2_2000 (_dev_fac2_2000)
CREATE PROCEDURE [proc_dev_fac2_2000Insert]
(
    @Id int OUTPUT,
    @Numero char(12),
    @Referencia char(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Descuento decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Ensamblado int,
    @Anulado int,
    @Numeroremision varchar(12),
    @Numeropedido varchar(12),
    @Ccostos char(20),
    @UNIDADMEDIDA char(15)
)
AS
BEGIN
    INSERT INTO [dev_fac2_2000] ([numero], [referencia], [descripcion], [valor], [cantidad], [descuento], [tarifaiva], [ensamblado], [anulado], [numeroremision], [numeropedido], [ccostos], [UNIDADMEDIDA])
    VALUES (@Numero, @Referencia, @Descripcion, @Valor, @Cantidad, @Descuento, @Tarifaiva, @Ensamblado, @Anulado, @Numeroremision, @Numeropedido, @Ccostos, @UNIDADMEDIDA)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_dev_fac2_2000Update: Update of dev_fac2_2000 (_dev_fac2_2000)
CREATE PROCEDURE [proc_dev_fac2_2000Update]
(
    @Id int,
    @Numero char(12),
    @Referencia char(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Descuento decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Ensamblado int,
    @Anulado int,
    @Numeroremision varchar(12),
    @Numeropedido varchar(12),
    @Ccostos char(20),
    @UNIDADMEDIDA char(15)
)
AS
BEGIN
    UPDATE [dev_fac2_2000]
    SET [numero] = @Numero,
        [referencia] = @Referencia,
        [descripcion] = @Descripcion,
        [valor] = @Valor,
        [cantidad] = @Cantidad,
        [descuento] = @Descuento,
        [tarifaiva] = @Tarifaiva,
        [ensamblado] = @Ensamblado,
        [anulado] = @Anulado,
        [numeroremision] = @Numeroremision,
        [numeropedido] = @Numeropedido,
        [ccostos] = @Ccostos,
        [UNIDADMEDIDA] = @UNIDADMEDIDA
    WHERE [id] = @Id
END
GO

-- proc_dev_fac2_2000Delete: Delete of dev_fac2_2000 (_dev_fac2_2000)
CREATE PROCEDURE [proc_dev_fac2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [dev_fac2_2000]
    WHERE [id] = @Id
END
GO

-- proc_egresos1_2000LoadAll: LoadAll of egresos1_2000 (_egresos1_2000)
CREATE PROCEDURE [proc_egresos1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [mes], [anulado], [espera], [fecha], [fechacobro], [nit], [opciones], [valor], [cheque], [formapago], [banco], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [PERIODO], [NUM_DOC_ESPERA], [ELABORO], [AUTORIZO], [REVISO], [ZONA], [DOCUMENTO]
    FROM [egresos1_2000]
END
GO

-- proc_egresos1_2000LoadByPrimaryKey: LoadByPrimaryKey of egresos1_2000 (_egresos1_2000)
CREATE PROCEDURE [proc_egresos1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [mes], [anulado], [espera], [fecha], [fechacobro], [nit], [opciones], [valor], [cheque], [formapago], [banco], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [PERIODO], [NUM_DOC_ESPERA], [ELABORO], [AUTORIZO], [REVISO], [ZONA], [DOCUMENTO]
    FROM [egresos1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_egresos1_2000Insert: Insert of egresos1_2000 (_egresos1_2000)
CREATE PROCEDURE [proc_egresos1_2000Insert]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Espera int,
    @Fecha datetime,
    @Fechacobro datetime,
    @Nit char(20),
    @Opciones int,
    @Valor decimal(18,2),
    @Cheque varchar(8),
    @Formapago int,
    @Banco char(2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @PERIODO char(3),
    @NUM_DOC_ESPERA varchar(12),
    @ELABORO char(20),
    @AUTORIZO char(20),
    @REVISO char(20),
    @ZONA char(3),
    @DOCUMENTO char(12)
)
AS
BEGIN
    INSERT INTO [egresos1_2000] ([numero], [mes], [anulado], [espera], [fecha], [fechacobro], [nit], [opciones], [valor], [cheque], [formapago], [banco], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [PERIODO], [NUM_DOC_ESPERA], [ELABORO], [AUTORIZO], [REVISO], [ZONA], [DOCUMENTO])
    VALUES (@Numero, @Mes, @Anulado, @Espera, @Fecha, @Fechacobro, @Nit, @Opciones, @Valor, @Cheque, @Formapago, @Banco, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @PERIODO, @NUM_DOC_ESPERA, @ELABORO, @AUTORIZO, @REVISO, @ZONA, @DOCUMENTO)
END
GO

-- proc_egresos1_2000Update: Update of egresos1_2000 (_egresos1_2000)
CREATE PROCEDURE [proc_egresos1_2000Update]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Espera int,
    @Fecha datetime,
    @Fechacobro datetime,
    @Nit char(20),
    @Opciones int,
    @Valor decimal(18,2),
    @Cheque varchar(8),
    @Formapago int,
    @Banco char(2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @PERIODO char(3),
    @NUM_DOC_ESPERA varchar(12),
    @ELABORO char(20),
    @AUTORIZO char(20),
    @REVISO char(20),
    @ZONA char(3),
    @DOCUMENTO char(12)
)
AS
BEGIN
    UPDATE [egresos1_2000]
    SET [mes] = @Mes,
        [anulado] = @Anulado,
        [espera] = @Espera,
        [fecha] = @Fecha,
        [fechacobro] = @Fechacobro,
        [nit] = @Nit,
        [opciones] = @Opciones,
        [valor] = @Valor,
        [cheque] = @Cheque,
        [formapago] = @Formapago,
        [banco] = @Banco,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [PERIODO] = @PERIODO,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ELABORO] = @ELABORO,
        [AUTORIZO] = @AUTORIZO,
        [REVISO] = @REVISO,
        [ZONA] = @ZONA,
        [DOCUMENTO] = @DOCUMENTO
    WHERE [numero] = @Numero
END
GO

-- proc_egresos1_2000Delete: Delete of egresos1_2000 (_egresos1_2000)
CREATE PROCEDURE [proc_egresos1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [egresos1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_egresos2_2000LoadAll: LoadAll of egresos2_2000 (_egresos2_2000)
CREATE PROCEDURE [proc_egresos2_2000LoadAll]
AS
BEGIN
    SELECT [numero], [anulado], [nit], [factura], [descripcion], [valor], [cuentacontable], [naturaleza], [id], [ordenpago], [CCOSTOS], [CANTIDAD]
    FROM [egresos2_2000]
END
GO

-- proc_egresos2_2000LoadByPrimaryKey: LoadByPrimaryKey of egresos2_2000 (_egresos2_2000)
CREATE PROCEDURE [proc_egresos2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [numero], [anulado], [nit], [factura], [descripcion], [valor], [cuentacontable], [naturaleza], [id], [ordenpago], [CCOSTOS], [CANTIDAD]
    FROM [egresos2_2000]
    WHERE [id] = @Id
END
GO

-- proc_egresos2_2000Insert: Insert of egresos2_2000 (_egresos2_2000)
CREATE PROCEDURE [proc_egresos2_2000Insert]
(
    @Numero char(12),
    @Anulado int,
    @Nit char(20),
    @Factura varchar(12),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cuentacontable varchar(20),
    @Naturaleza int,
    @Id int OUTPUT,
    @Ordenpago varchar(12),
    @CCOSTOS char(20),
    @CANTIDAD decimal(18,2)
)
AS
BEGIN
    INSERT INTO [egresos2_2000] ([numero], [anulado], [nit], [factura], [descripcion], [valor], [cuentacontable], [naturaleza], [ordenpago], [CCOSTOS], [CANTIDAD])
    VALUES (@Numero, @Anulado, @Nit, @Factura, @Descripcion, @Valor, @Cuentacontable, @Naturaleza, @Ordenpago, @CCOSTOS, @CANTIDAD)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_egresos2_2000Update: Update of egresos2_2000 (_egresos2_2000)
CREATE PROCEDURE [proc_egresos2_2000Update]
(
    @Numero char(12),
    @Anulado int,
    @Nit char(20),
    @Factura varchar(12),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cuentacontable varchar(20),
    @Naturaleza int,
    @Id int,
    @Ordenpago varchar(12),
    @CCOSTOS char(20),
    @CANTIDAD decimal(18,2)
)
AS
BEGIN
    UPDATE [egresos2_2000]
    SET [numero] = @Numero,
        [anulado] = @Anulado,
        [nit] = @Nit,
        [factura] = @Factura,
        [descripcion] = @Descripcion,
        [valor] = @Valor,
        [cuentacontable] = @Cuentacontable,
        [naturaleza] = @Naturaleza,
        [ordenpago] = @Ordenpago,
        [CCOSTOS] = @CCOSTOS,
        [CANTIDAD] = @CANTIDAD
    WHERE [id] = @Id
END
GO

-- proc_egresos2_2000Delete: Delete of egresos2_2000 (_egresos2_2000)
CREATE PROCEDURE [proc_egresos2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [egresos2_2000]
    WHERE [id] = @Id
END
GO

-- proc_EmpleadosLoadAll: LoadAll of Empleados (_Empleados)
CREATE PROCEDURE [proc_EmpleadosLoadAll]
AS
BEGIN
    SELECT [Cedula], [Nombre], [FechaIngreso], [Email], [Direccion], [Telefonos], [Celular], [Cargo], [FechaNacimiento], [Sexo]
    FROM [Empleados]
END
GO

-- proc_EmpleadosLoadByPrimaryKey: LoadByPrimaryKey of Empleados (_Empleados)
CREATE PROCEDURE [proc_EmpleadosLoadByPrimaryKey]
(
    @Cedula varchar(20)
)
AS
BEGIN
    SELECT [Cedula], [Nombre], [FechaIngreso], [Email], [Direccion], [Telefonos], [Celular], [Cargo], [FechaNacimiento], [Sexo]
    FROM [Empleados]
    WHERE [Cedula] = @Cedula
END
GO

-- proc_EmpleadosInsert: Insert of Empleados (_Empleados)
CREATE PROCEDURE [proc_EmpleadosInsert]
(
    @Cedula varchar(20),
    @Nombre varchar(30),
    @FechaIngreso datetime,
    @Email varchar(20),
    @Direccion varchar(30),
    @Telefonos varchar(16),
    @Celular varchar(12),
    @Cargo varchar(40),
    @FechaNacimiento datetime,
    @Sexo varchar(1)
)
AS
BEGIN
    INSERT INTO [Empleados] ([Cedula], [Nombre], [FechaIngreso], [Email], [Direccion], [Telefonos], [Celular], [Cargo], [FechaNacimiento], [Sexo])
    VALUES (@Cedula, @Nombre, @FechaIngreso, @Email, @Direccion, @Telefonos, @Celular, @Cargo, @FechaNacimiento, @Sexo)
END
GO

-- proc_EmpleadosUpdate: Update of Empleados (_Empleados)
CREATE PROCEDURE [proc_EmpleadosUpdate]
(
    @Cedula varchar(20),
    @Nombre varchar(30),
    @FechaIngreso datetime,
    @Email varchar(20),
    @Direccion varchar(30),
    @Telefonos varchar(16),
    @Celular varchar(12),
    @Cargo varchar(40),
    @FechaNacimiento datetime,
    @Sexo varchar(1)
)
AS
BEGIN
    UPDATE [Empleados]
    SET [Nombre] = @Nombre,
        [FechaIngreso] = @FechaIngreso,
        [Email] = @Email,
        [Direccion] = @Direccion,
        [Telefonos] = @Telefonos,
        [Celular] = @Celular,
        [Cargo] = @Cargo,
        [FechaNacimiento] = @FechaNacimiento,
        [Sexo] = @Sexo
    WHERE [Cedula] = @Cedula
END
GO

-- proc_EmpleadosDelete: Delete of Empleados (_Empleados)
CREATE PROCEDURE [proc_EmpleadosDelete]
(
    @Cedula varchar(20)
)
AS
BEGIN
    DELETE FROM [Empleados]
    WHERE [Cedula] = @Cedula
END
GO

-- proc_empresasLoadAll: LoadAll of empresas (_empresas)
CREATE PROCEDURE [proc_empresasLoadAll]
AS
BEGIN
    SELECT [CODIGO_EMP], [nombre], [nit], [direccion], [empresapyg], [grancontribuyente], [retieneica], [autoretenedor], [actualizacion_pyg], [actualizar_pos], [tempario_default], [dsn], [ubicacion], [pais], [motor], [proveedor], [seguridadintegrada], [seguridadpersistente], [loginbd], [passwordbd], [despachos], [actualizacioncostomercancia], [actividadEconomica], [cod_departamento], [email], [wspedidosclientes], [wsordenescompras], [PBVCompras], [carteraclientesfacturacion], [enviarfacturacioncartera]
    FROM [empresas]
END
GO

-- proc_empresasLoadByPrimaryKey: LoadByPrimaryKey of empresas (_empresas)
CREATE PROCEDURE [proc_empresasLoadByPrimaryKey]
(
    @CODIGO_EMP char(2)
)
AS
BEGIN
    SELECT [CODIGO_EMP], [nombre], [nit], [direccion], [empresapyg], [grancontribuyente], [retieneica], [autoretenedor], [actualizacion_pyg], [actualizar_pos], [tempario_default], [dsn], [ubicacion], [pais], [motor], [proveedor], [seguridadintegrada], [seguridadpersistente], [loginbd], [passwordbd], [despachos], [actualizacioncostomercancia], [actividadEconomica], [cod_departamento], [email], [wspedidosclientes], [wsordenescompras], [PBVCompras], [carteraclientesfacturacion], [enviarfacturacioncartera]
    FROM [empresas]
    WHERE [CODIGO_EMP] = @CODIGO_EMP
END
GO

-- proc_empresasInsert: Insert of empresas (_empresas)
CREATE PROCEDURE [proc_empresasInsert]
(
    @CODIGO_EMP char(2),
    @Nombre char(60),
    @Nit char(20),
    @Direccion char(60),
    @Empresapyg char(40),
    @Grancontribuyente int,
    @Retieneica int,
    @Autoretenedor int,
    @Actualizacion_pyg decimal(18,2),
    @Actualizar_pos int,
    @Tempario_default char(20),
    @Dsn char(30),
    @Ubicacion decimal(18,2),
    @Pais decimal(18,2),
    @Motor decimal(18,2),
    @Proveedor char(15),
    @Seguridadintegrada char(15),
    @Seguridadpersistente char(15),
    @Loginbd char(15),
    @Passwordbd char(15),
    @Despachos int,
    @Actualizacioncostomercancia int,
    @ActividadEconomica char(4),
    @Cod_departamento char(5),
    @Email varchar(40),
    @Wspedidosclientes int,
    @Wsordenescompras int,
    @PBVCompras int,
    @Carteraclientesfacturacion int,
    @Enviarfacturacioncartera int
)
AS
BEGIN
    INSERT INTO [empresas] ([CODIGO_EMP], [nombre], [nit], [direccion], [empresapyg], [grancontribuyente], [retieneica], [autoretenedor], [actualizacion_pyg], [actualizar_pos], [tempario_default], [dsn], [ubicacion], [pais], [motor], [proveedor], [seguridadintegrada], [seguridadpersistente], [loginbd], [passwordbd], [despachos], [actualizacioncostomercancia], [actividadEconomica], [cod_departamento], [email], [wspedidosclientes], [wsordenescompras], [PBVCompras], [carteraclientesfacturacion], [enviarfacturacioncartera])
    VALUES (@CODIGO_EMP, @Nombre, @Nit, @Direccion, @Empresapyg, @Grancontribuyente, @Retieneica, @Autoretenedor, @Actualizacion_pyg, @Actualizar_pos, @Tempario_default, @Dsn, @Ubicacion, @Pais, @Motor, @Proveedor, @Seguridadintegrada, @Seguridadpersistente, @Loginbd, @Passwordbd, @Despachos, @Actualizacioncostomercancia, @ActividadEconomica, @Cod_departamento, @Email, @Wspedidosclientes, @Wsordenescompras, @PBVCompras, @Carteraclientesfacturacion, @Enviarfacturacioncartera)
END
GO

-- proc_empresasUpdate: Update of empresas (_empresas)
CREATE PROCEDURE [proc_empresasUpdate]
(
    @CODIGO_EMP char(2),
    @Nombre char(60),
    @Nit char(20),
    @Direccion char(60),
    @Empresapyg char(40),
    @Grancontribuyente int,
    @Retieneica int,
    @Autoretenedor int,
    @Actualizacion_pyg decimal(18,2),
    @Actualizar_pos int,
    @Tempario_default char(20),
    @Dsn char(30),
    @Ubicacion decimal(18,2),
    @Pais decimal(18,2),
    @Motor decimal(18,2),
    @Proveedor char(15),
    @Seguridadintegrada char(15),
    @Seguridadpersistente char(15),
    @Loginbd char(15),
    @Passwordbd char(15),
    @Despachos int,
    @Actualizacioncostomercancia int,
    @ActividadEconomica char(4),
    @Cod_departamento char(5),
    @Email varchar(40),
    @Wspedidosclientes int,
    @Wsordenescompras int,
    @PBVCompras int,
    @Carteraclientesfacturacion int,
    @Enviarfacturacioncartera int
)
AS
BEGIN
    UPDATE [empresas]
    SET [nombre] = @Nombre,
        [nit] = @Nit,
        [direccion] = @Direccion,
        [empresapyg] = @Empresapyg,
        [grancontribuyente] = @Grancontribuyente,
        [retieneica] = @Retieneica,
        [autoretenedor] = @Autoretenedor,
        [actualizacion_pyg] = @Actualizacion_pyg,
        [actualizar_pos] = @Actualizar_pos,
        [tempario_default] = @Tempario_default,
        [dsn] = @Dsn,
        [ubicacion] = @Ubicacion,
        [pais] = @Pais,
        [motor] = @Motor,
        [proveedor] = @Proveedor,
        [seguridadintegrada] = @Seguridadintegrada,
        [seguridadpersistente] = @Seguridadpersistente,
        [loginbd] = @Loginbd,
        [passwordbd] = @Passwordbd,
        [despachos] = @Despachos,
        [actualizacioncostomercancia] = @Actualizacioncostomercancia,
        [actividadEconomica] = @ActividadEconomica,
        [cod_departamento] = @Cod_departamento,
        [email] = @Email,
        [wspedidosclientes] = @Wspedidosclientes,
        [wsordenescompras] = @Wsordenescompras,
        [PBVCompras] = @PBVCompras,
        [carteraclientesfacturacion] = @Carteraclientesfacturacion,
        [enviarfacturacioncartera] = @Enviarfacturacioncartera
    WHERE [CODIGO_EMP] = @CODIGO_EMP
END
GO

-- proc_empresasDelete: Delete of empresas (_empresas)
CREATE PROCEDURE [proc_empresasDelete]
(
    @CODIGO_EMP char(2)
)
AS
BEGIN
    DELETE FROM [empresas]
    WHERE [CODIGO_EMP] = @CODIGO_EMP
END
GO

-- proc_EncuestaSatisfaccionClientesLoadAll: LoadAll of EncuestaSatisfaccionClientes (_EncuestaSatisfaccionClientes)
CREATE PROCEDURE [proc_EncuestaSatisfaccionClientesLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha]
    FROM [EncuestaSatisfaccionClientes]
END
GO

-- proc_EncuestaSatisfaccionClientesLoadByPrimaryKey: LoadByPrimaryKey of EncuestaSatisfaccionClientes (_EncuestaSatisfaccionClientes)
CREATE PROCEDURE [proc_EncuestaSatisfaccionClientesLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha]
    FROM [EncuestaSatisfaccionClientes]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_EncuestaSatisfaccionClientesInsert: Insert of EncuestaSatisfaccionClientes (_EncuestaSatisfaccionClientes)
CREATE PROCEDURE [proc_EncuestaSatisfaccionClientesInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime
)
AS
BEGIN
    INSERT INTO [EncuestaSatisfaccionClientes] ([Fecha])
    VALUES (@Fecha)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_EncuestaSatisfaccionClientesUpdate: Update of EncuestaSatisfaccionClientes (_EncuestaSatisfaccionClientes)
CREATE PROCEDURE [proc_EncuestaSatisfaccionClientesUpdate]
(
    @Consecutivo int,
    @Fecha datetime
)
AS
BEGIN
    UPDATE [EncuestaSatisfaccionClientes]
    SET [Fecha] = @Fecha
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_EncuestaSatisfaccionClientesDelete: Delete of EncuestaSatisfaccionClientes (_EncuestaSatisfaccionClientes)
CREATE PROCEDURE [proc_EncuestaSatisfaccionClientesDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [EncuestaSatisfaccionClientes]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_ensamble1LoadAll: LoadAll of ensamble1 (_ensamble1)
CREATE PROCEDURE [proc_ensamble1LoadAll]
AS
BEGIN
    SELECT [numero], [referencia], [anulado], [descripcion], [FECHACREACION], [TRASLADO_PYG], [CLAVEUSUARIO], [valor], [CodigoConsecutivo]
    FROM [ensamble1]
END
GO

-- proc_ensamble1LoadByPrimaryKey: LoadByPrimaryKey of ensamble1 (_ensamble1)
CREATE PROCEDURE [proc_ensamble1LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [referencia], [anulado], [descripcion], [FECHACREACION], [TRASLADO_PYG], [CLAVEUSUARIO], [valor], [CodigoConsecutivo]
    FROM [ensamble1]
    WHERE [numero] = @Numero
END
GO

-- proc_ensamble1Insert: Insert of ensamble1 (_ensamble1)
CREATE PROCEDURE [proc_ensamble1Insert]
(
    @Numero char(12),
    @Referencia char(20),
    @Anulado int,
    @Descripcion varchar(40),
    @FECHACREACION datetime,
    @TRASLADO_PYG int,
    @CLAVEUSUARIO char(8),
    @Valor decimal(18,2),
    @CodigoConsecutivo varchar(12)
)
AS
BEGIN
    INSERT INTO [ensamble1] ([numero], [referencia], [anulado], [descripcion], [FECHACREACION], [TRASLADO_PYG], [CLAVEUSUARIO], [valor], [CodigoConsecutivo])
    VALUES (@Numero, @Referencia, @Anulado, @Descripcion, @FECHACREACION, @TRASLADO_PYG, @CLAVEUSUARIO, @Valor, @CodigoConsecutivo)
END
GO

-- proc_ensamble1Update: Update of ensamble1 (_ensamble1)
CREATE PROCEDURE [proc_ensamble1Update]
(
    @Numero char(12),
    @Referencia char(20),
    @Anulado int,
    @Descripcion varchar(40),
    @FECHACREACION datetime,
    @TRASLADO_PYG int,
    @CLAVEUSUARIO char(8),
    @Valor decimal(18,2),
    @CodigoConsecutivo varchar(12)
)
AS
BEGIN
    UPDATE [ensamble1]
    SET [referencia] = @Referencia,
        [anulado] = @Anulado,
        [descripcion] = @Descripcion,
        [FECHACREACION] = @FECHACREACION,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [valor] = @Valor,
        [CodigoConsecutivo] = @CodigoConsecutivo
    WHERE [numero] = @Numero
END
GO

-- proc_ensamble1Delete: Delete of ensamble1 (_ensamble1)
CREATE PROCEDURE [proc_ensamble1Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [ensamble1]
    WHERE [numero] = @Numero
END
GO

-- proc_ensamble2LoadAll: LoadAll of ensamble2 (_ensamble2)
CREATE PROCEDURE [proc_ensamble2LoadAll]
AS
BEGIN
    SELECT [id], [anulado], [numero], [referencia], [descripcion], [proveedor], [cantidad], [color], [observacion], [DESCUENTO], [PRECIOVENTA], [CCOSTOS], [orden]
    FROM [ensamble2]
END
GO

-- proc_ensamble2LoadByPrimaryKey: LoadByPrimaryKey of ensamble2 (_ensamble2)
CREATE PROCEDURE [proc_ensamble2LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [id], [anulado], [numero], [referencia], [descripcion], [proveedor], [cantidad], [color], [observacion], [DESCUENTO], [PRECIOVENTA], [CCOSTOS], [orden]
    FROM [ensamble2]
    WHERE [id] = @Id
END
GO

-- proc_ensamble2Insert: Insert of ensamble2 (_ensamble2)
CREATE PROCEDURE [proc_ensamble2Insert]
(
    @Id int OUTPUT,
    @Anulado int,
    @Numero char(12),
    @Referencia char(20),
    @Descripcion varchar(40),
    @Proveedor varchar(20),
    @Cantidad decimal(18,2),
    @Color varchar(3),
    @Observacion varchar(4000),
    @DESCUENTO decimal(18,2),
    @PRECIOVENTA decimal(18,2),
    @CCOSTOS char(20),
    @Orden int
)
AS
BEGIN
    INSERT INTO [ensamble2] ([anulado], [numero], [referencia], [descripcion], [proveedor], [cantidad], [color], [observacion], [DESCUENTO], [PRECIOVENTA], [CCOSTOS], [orden])
    VALUES (@Anulado, @Numero, @Referencia, @Descripcion, @Proveedor, @Cantidad, @Color, @Observacion, @DESCUENTO, @PRECIOVENTA, @CCOSTOS, @Orden)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_ensamble2Update: Update of ensamble2 (_ensamble2)
CREATE PROCEDURE [proc_ensamble2Update]
(
    @Id int,
    @Anulado int,
    @Numero char(12),
    @Referencia char(20),
    @Descripcion varchar(40),
    @Proveedor varchar(20),
    @Cantidad decimal(18,2),
    @Color varchar(3),
    @Observacion varchar(4000),
    @DESCUENTO decimal(18,2),
    @PRECIOVENTA decimal(18,2),
    @CCOSTOS char(20),
    @Orden int
)
AS
BEGIN
    UPDATE [ensamble2]
    SET [anulado] = @Anulado,
        [numero] = @Numero,
        [referencia] = @Referencia,
        [descripcion] = @Descripcion,
        [proveedor] = @Proveedor,
        [cantidad] = @Cantidad,
        [color] = @Color,
        [observacion] = @Observacion,
        [DESCUENTO] = @DESCUENTO,
        [PRECIOVENTA] = @PRECIOVENTA,
        [CCOSTOS] = @CCOSTOS,
        [orden] = @Orden
    WHERE [id] = @Id
END
GO

-- proc_ensamble2Delete: Delete of ensamble2 (_ensamble2)
CREATE PROCEDURE [proc_ensamble2Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [ensamble2]
    WHERE [id] = @Id
END
GO

-- proc_EntradasAjustes_EncabezadoLoadAll: LoadAll of EntradasAjustes_Encabezado (_EntradasAjustes_Encabezado)
CREATE PROCEDURE [proc_EntradasAjustes_EncabezadoLoadAll]
AS
BEGIN
    SELECT [NUMERO], [MES], [ANULADO], [FECHA], [ESPERA], [OBSERVACIONES], [BODEGA], [CUENTADEBITO], [CUENTACREDITO], [VALOR], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [CODIGOPROD], [PLANPROD], [NUM_DOC_ESPERA], [ZONA]
    FROM [EntradasAjustes_Encabezado]
END
GO

-- proc_EntradasAjustes_EncabezadoLoadByPrimaryKey: LoadByPrimaryKey of EntradasAjustes_Encabezado (_EntradasAjustes_Encabezado)
CREATE PROCEDURE [proc_EntradasAjustes_EncabezadoLoadByPrimaryKey]
(
    @NUMERO varchar(20)
)
AS
BEGIN
    SELECT [NUMERO], [MES], [ANULADO], [FECHA], [ESPERA], [OBSERVACIONES], [BODEGA], [CUENTADEBITO], [CUENTACREDITO], [VALOR], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [CODIGOPROD], [PLANPROD], [NUM_DOC_ESPERA], [ZONA]
    FROM [EntradasAjustes_Encabezado]
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_EntradasAjustes_EncabezadoInsert: Insert of EntradasAjustes_Encabezado (_EntradasAjustes_Encabezado)
CREATE PROCEDURE [proc_EntradasAjustes_EncabezadoInsert]
(
    @NUMERO varchar(20),
    @MES varchar(6),
    @ANULADO int,
    @FECHA datetime,
    @ESPERA int,
    @OBSERVACIONES varchar(80),
    @BODEGA char(3),
    @CUENTADEBITO varchar(20),
    @CUENTACREDITO varchar(20),
    @VALOR decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO varchar(50),
    @TRASLADO_PYG int,
    @CODIGOPROD char(10),
    @PLANPROD char(10),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    INSERT INTO [EntradasAjustes_Encabezado] ([NUMERO], [MES], [ANULADO], [FECHA], [ESPERA], [OBSERVACIONES], [BODEGA], [CUENTADEBITO], [CUENTACREDITO], [VALOR], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [CODIGOPROD], [PLANPROD], [NUM_DOC_ESPERA], [ZONA])
    VALUES (@NUMERO, @MES, @ANULADO, @FECHA, @ESPERA, @OBSERVACIONES, @BODEGA, @CUENTADEBITO, @CUENTACREDITO, @VALOR, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @CODIGOPROD, @PLANPROD, @NUM_DOC_ESPERA, @ZONA)
END
GO

-- proc_EntradasAjustes_EncabezadoUpdate: Update of EntradasAjustes_Encabezado (_EntradasAjustes_Encabezado)
CREATE PROCEDURE [proc_EntradasAjustes_EncabezadoUpdate]
(
    @NUMERO varchar(20),
    @MES varchar(6),
    @ANULADO int,
    @FECHA datetime,
    @ESPERA int,
    @OBSERVACIONES varchar(80),
    @BODEGA char(3),
    @CUENTADEBITO varchar(20),
    @CUENTACREDITO varchar(20),
    @VALOR decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO varchar(50),
    @TRASLADO_PYG int,
    @CODIGOPROD char(10),
    @PLANPROD char(10),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    UPDATE [EntradasAjustes_Encabezado]
    SET [MES] = @MES,
        [ANULADO] = @ANULADO,
        [FECHA] = @FECHA,
        [ESPERA] = @ESPERA,
        [OBSERVACIONES] = @OBSERVACIONES,
        [BODEGA] = @BODEGA,
        [CUENTADEBITO] = @CUENTADEBITO,
        [CUENTACREDITO] = @CUENTACREDITO,
        [VALOR] = @VALOR,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [CODIGOPROD] = @CODIGOPROD,
        [PLANPROD] = @PLANPROD,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_EntradasAjustes_EncabezadoDelete: Delete of EntradasAjustes_Encabezado (_EntradasAjustes_Encabezado)
CREATE PROCEDURE [proc_EntradasAjustes_EncabezadoDelete]
(
    @NUMERO varchar(20)
)
AS
BEGIN
    DELETE FROM [EntradasAjustes_Encabezado]
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_entradasmercancia_detallesLoadAll: LoadAll of entradasmercancia_detalles (_entradasmercancia_detalles)
CREATE PROCEDURE [proc_entradasmercancia_detallesLoadAll]
AS
BEGIN
    SELECT [id], [numero], [referencia], [descripcion], [valor], [cantidad], [descuento], [tarifaiva], [anulado], [numeropedido], [numeroentrada], [ccostos], [UNIDADMEDIDA], [ENSAMBLADO], [SERIE], [ROLLO]
    FROM [entradasmercancia_detalles]
END
GO

-- proc_entradasmercancia_detallesLoadByPrimaryKey: LoadByPrimaryKey of entradasmercancia_detalles (_entradasmercancia_detalles)
CREATE PROCEDURE [proc_entradasmercancia_detallesLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [id], [numero], [referencia], [descripcion], [valor], [cantidad], [descuento], [tarifaiva], [anulado], [numeropedido], [numeroentrada], [ccostos], [UNIDADMEDIDA], [ENSAMBLADO], [SERIE], [ROLLO]
    FROM [entradasmercancia_detalles]
    WHERE [id] = @Id
END
GO

-- proc_entradasmercancia_detallesInsert: Insert of entradasmercancia_detalles (_entradasmercancia_detalles)
CREATE PROCEDURE [proc_entradasmercancia_detallesInsert]
(
    @Id int OUTPUT,
    @Numero char(12),
    @Referencia char(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Descuento decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Anulado int,
    @Numeropedido char(12),
    @Numeroentrada char(12),
    @Ccostos varchar(20),
    @UNIDADMEDIDA char(15),
    @ENSAMBLADO int,
    @SERIE varchar(50),
    @ROLLO int
)
AS
BEGIN
    INSERT INTO [entradasmercancia_detalles] ([numero], [referencia], [descripcion], [valor], [cantidad], [descuento], [tarifaiva], [anulado], [numeropedido], [numeroentrada], [ccostos], [UNIDADMEDIDA], [ENSAMBLADO], [SERIE], [ROLLO])
    VALUES (@Numero, @Referencia, @Descripcion, @Valor, @Cantidad, @Descuento, @Tarifaiva, @Anulado, @Numeropedido, @Numeroentrada, @Ccostos, @UNIDADMEDIDA, @ENSAMBLADO, @SERIE, @ROLLO)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_entradasmercancia_detallesUpdate: Update of entradasmercancia_detalles (_entradasmercancia_detalles)
CREATE PROCEDURE [proc_entradasmercancia_detallesUpdate]
(
    @Id int,
    @Numero char(12),
    @Referencia char(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Descuento decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Anulado int,
    @Numeropedido char(12),
    @Numeroentrada char(12),
    @Ccostos varchar(20),
    @UNIDADMEDIDA char(15),
    @ENSAMBLADO int,
    @SERIE varchar(50),
    @ROLLO int
)
AS
BEGIN
    UPDATE [entradasmercancia_detalles]
    SET [numero] = @Numero,
        [referencia] = @Referencia,
        [descripcion] = @Descripcion,
        [valor] = @Valor,
        [cantidad] = @Cantidad,
        [descuento] = @Descuento,
        [tarifaiva] = @Tarifaiva,
        [anulado] = @Anulado,
        [numeropedido] = @Numeropedido,
        [numeroentrada] = @Numeroentrada,
        [ccostos] = @Ccostos,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [ENSAMBLADO] = @ENSAMBLADO,
        [SERIE] = @SERIE,
        [ROLLO] = @ROLLO
    WHERE [id] = @Id
END
GO

-- proc_entradasmercancia_detallesDelete: Delete of entradasmercancia_detalles (_entradasmercancia_detalles)
CREATE PROCEDURE [proc_entradasmercancia_detallesDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [entradasmercancia_detalles]
    WHERE [id] = @Id
END
GO

-- proc_entradasmercancia_encabezadoLoadAll: LoadAll of entradasmercancia_encabezado (_entradasmercancia_encabezado)
CREATE PROCEDURE [proc_entradasmercancia_encabezadoLoadAll]
AS
BEGIN
    SELECT [numero], [espera], [mes], [anulado], [fecha], [vencimiento], [factura], [nit], [bodega], [valor], [descuento], [iva], [codigoretencion], [retefuente], [anticipoiva], [retencionica], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [RETENCIONIVA], [BASEIVA], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA]
    FROM [entradasmercancia_encabezado]
END
GO

-- proc_entradasmercancia_encabezadoLoadByPrimaryKey: LoadByPrimaryKey of entradasmercancia_encabezado (_entradasmercancia_encabezado)
CREATE PROCEDURE [proc_entradasmercancia_encabezadoLoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [espera], [mes], [anulado], [fecha], [vencimiento], [factura], [nit], [bodega], [valor], [descuento], [iva], [codigoretencion], [retefuente], [anticipoiva], [retencionica], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [RETENCIONIVA], [BASEIVA], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA]
    FROM [entradasmercancia_encabezado]
    WHERE [numero] = @Numero
END
GO

-- proc_entradasmercancia_encabezadoInsert: Insert of entradasmercancia_encabezado (_entradasmercancia_encabezado)
CREATE PROCEDURE [proc_entradasmercancia_encabezadoInsert]
(
    @Numero char(12),
    @Espera int,
    @Mes char(6),
    @Anulado int,
    @Fecha datetime,
    @Vencimiento datetime,
    @Factura char(12),
    @Nit char(20),
    @Bodega char(3),
    @Valor decimal(18,2),
    @Descuento decimal(18,2),
    @Iva decimal(18,2),
    @Codigoretencion char(2),
    @Retefuente decimal(18,2),
    @Anticipoiva decimal(18,2),
    @Retencionica decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @RETENCIONIVA decimal(18,2),
    @BASEIVA decimal(18,2),
    @DOCUMENTO char(12),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    INSERT INTO [entradasmercancia_encabezado] ([numero], [espera], [mes], [anulado], [fecha], [vencimiento], [factura], [nit], [bodega], [valor], [descuento], [iva], [codigoretencion], [retefuente], [anticipoiva], [retencionica], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [RETENCIONIVA], [BASEIVA], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA])
    VALUES (@Numero, @Espera, @Mes, @Anulado, @Fecha, @Vencimiento, @Factura, @Nit, @Bodega, @Valor, @Descuento, @Iva, @Codigoretencion, @Retefuente, @Anticipoiva, @Retencionica, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @RETENCIONIVA, @BASEIVA, @DOCUMENTO, @NUM_DOC_ESPERA, @ZONA)
END
GO

-- proc_entradasmercancia_encabezadoUpdate: Update of entradasmercancia_encabezado (_entradasmercancia_encabezado)
CREATE PROCEDURE [proc_entradasmercancia_encabezadoUpdate]
(
    @Numero char(12),
    @Espera int,
    @Mes char(6),
    @Anulado int,
    @Fecha datetime,
    @Vencimiento datetime,
    @Factura char(12),
    @Nit char(20),
    @Bodega char(3),
    @Valor decimal(18,2),
    @Descuento decimal(18,2),
    @Iva decimal(18,2),
    @Codigoretencion char(2),
    @Retefuente decimal(18,2),
    @Anticipoiva decimal(18,2),
    @Retencionica decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @RETENCIONIVA decimal(18,2),
    @BASEIVA decimal(18,2),
    @DOCUMENTO char(12),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    UPDATE [entradasmercancia_encabezado]
    SET [espera] = @Espera,
        [mes] = @Mes,
        [anulado] = @Anulado,
        [fecha] = @Fecha,
        [vencimiento] = @Vencimiento,
        [factura] = @Factura,
        [nit] = @Nit,
        [bodega] = @Bodega,
        [valor] = @Valor,
        [descuento] = @Descuento,
        [iva] = @Iva,
        [codigoretencion] = @Codigoretencion,
        [retefuente] = @Retefuente,
        [anticipoiva] = @Anticipoiva,
        [retencionica] = @Retencionica,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [RETENCIONIVA] = @RETENCIONIVA,
        [BASEIVA] = @BASEIVA,
        [DOCUMENTO] = @DOCUMENTO,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA
    WHERE [numero] = @Numero
END
GO

-- proc_entradasmercancia_encabezadoDelete: Delete of entradasmercancia_encabezado (_entradasmercancia_encabezado)
CREATE PROCEDURE [proc_entradasmercancia_encabezadoDelete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [entradasmercancia_encabezado]
    WHERE [numero] = @Numero
END
GO

-- proc_formaspago_2000LoadAll: LoadAll of formaspago_2000 (_formaspago_2000)
CREATE PROCEDURE [proc_formaspago_2000LoadAll]
AS
BEGIN
    SELECT [id], [numero], [tipo], [mes], [fechahora], [formapago], [cheque], [entidad], [fechacobro], [origen], [valor], [devuelta], [anulado], [consignacion], [saldo_inicial], [terminal], [espera], [ZONA], [FECHACREACION]
    FROM [formaspago_2000]
END
GO

-- proc_formaspago_2000LoadByPrimaryKey: LoadByPrimaryKey of formaspago_2000 (_formaspago_2000)
CREATE PROCEDURE [proc_formaspago_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [id], [numero], [tipo], [mes], [fechahora], [formapago], [cheque], [entidad], [fechacobro], [origen], [valor], [devuelta], [anulado], [consignacion], [saldo_inicial], [terminal], [espera], [ZONA], [FECHACREACION]
    FROM [formaspago_2000]
    WHERE [id] = @Id
END
GO

-- proc_formaspago_2000Insert: Insert of formaspago_2000 (_formaspago_2000)
CREATE PROCEDURE [proc_formaspago_2000Insert]
(
    @Id int OUTPUT,
    @Numero char(12),
    @Tipo char(1),
    @Mes char(6),
    @Fechahora datetime,
    @Formapago char(2),
    @Cheque varchar(8),
    @Entidad varchar(20),
    @Fechacobro datetime,
    @Origen int,
    @Valor decimal(18,2),
    @Devuelta decimal(18,2),
    @Anulado int,
    @Consignacion varchar(12),
    @Saldo_inicial int,
    @Terminal varchar(4),
    @Espera int,
    @ZONA char(3),
    @FECHACREACION datetime
)
AS
BEGIN
    INSERT INTO [formaspago_2000] ([numero], [tipo], [mes], [fechahora], [formapago], [cheque], [entidad], [fechacobro], [origen], [valor], [devuelta], [anulado], [consignacion], [saldo_inicial], [terminal], [espera], [ZONA], [FECHACREACION])
    VALUES (@Numero, @Tipo, @Mes, @Fechahora, @Formapago, @Cheque, @Entidad, @Fechacobro, @Origen, @Valor, @Devuelta, @Anulado, @Consignacion, @Saldo_inicial, @Terminal, @Espera, @ZONA, @FECHACREACION)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_formaspago_2000Update: Update of formaspago_2000 (_formaspago_2000)
CREATE PROCEDURE [proc_formaspago_2000Update]
(
    @Id int,
    @Numero char(12),
    @Tipo char(1),
    @Mes char(6),
    @Fechahora datetime,
    @Formapago char(2),
    @Cheque varchar(8),
    @Entidad varchar(20),
    @Fechacobro datetime,
    @Origen int,
    @Valor decimal(18,2),
    @Devuelta decimal(18,2),
    @Anulado int,
    @Consignacion varchar(12),
    @Saldo_inicial int,
    @Terminal varchar(4),
    @Espera int,
    @ZONA char(3),
    @FECHACREACION datetime
)
AS
BEGIN
    UPDATE [formaspago_2000]
    SET [numero] = @Numero,
        [tipo] = @Tipo,
        [mes] = @Mes,
        [fechahora] = @Fechahora,
        [formapago] = @Formapago,
        [cheque] = @Cheque,
        [entidad] = @Entidad,
        [fechacobro] = @Fechacobro,
        [origen] = @Origen,
        [valor] = @Valor,
        [devuelta] = @Devuelta,
        [anulado] = @Anulado,
        [consignacion] = @Consignacion,
        [saldo_inicial] = @Saldo_inicial,
        [terminal] = @Terminal,
        [espera] = @Espera,
        [ZONA] = @ZONA,
        [FECHACREACION] = @FECHACREACION
    WHERE [id] = @Id
END
GO

-- proc_formaspago_2000Delete: Delete of formaspago_2000 (_formaspago_2000)
CREATE PROCEDURE [proc_formaspago_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [formaspago_2000]
    WHERE [id] = @Id
END
GO

-- proc_FormatoAuditoriasDocumentacionSgcLoadAll: LoadAll of FormatoAuditoriasDocumentacionSgc (_FormatoAuditoriasDocumentacionSgc)
CREATE PROCEDURE [proc_FormatoAuditoriasDocumentacionSgcLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Area]
    FROM [FormatoAuditoriasDocumentacionSgc]
END
GO

-- proc_FormatoAuditoriasDocumentacionSgcLoadByPrimaryKey: LoadByPrimaryKey of FormatoAuditoriasDocumentacionSgc (_FormatoAuditoriasDocumentacionSgc)
CREATE PROCEDURE [proc_FormatoAuditoriasDocumentacionSgcLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Area]
    FROM [FormatoAuditoriasDocumentacionSgc]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_FormatoAuditoriasDocumentacionSgcInsert: Insert of FormatoAuditoriasDocumentacionSgc (_FormatoAuditoriasDocumentacionSgc)
CREATE PROCEDURE [proc_FormatoAuditoriasDocumentacionSgcInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime,
    @Area varchar(4000)
)
AS
BEGIN
    INSERT INTO [FormatoAuditoriasDocumentacionSgc] ([Fecha], [Area])
    VALUES (@Fecha, @Area)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_FormatoAuditoriasDocumentacionSgcUpdate: Update of FormatoAuditoriasDocumentacionSgc (_FormatoAuditoriasDocumentacionSgc)
CREATE PROCEDURE [proc_FormatoAuditoriasDocumentacionSgcUpdate]
(
    @Consecutivo int,
    @Fecha datetime,
    @Area varchar(4000)
)
AS
BEGIN
    UPDATE [FormatoAuditoriasDocumentacionSgc]
    SET [Fecha] = @Fecha,
        [Area] = @Area
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_FormatoAuditoriasDocumentacionSgcDelete: Delete of FormatoAuditoriasDocumentacionSgc (_FormatoAuditoriasDocumentacionSgc)
CREATE PROCEDURE [proc_FormatoAuditoriasDocumentacionSgcDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [FormatoAuditoriasDocumentacionSgc]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_gastos1_2000LoadAll: LoadAll of gastos1_2000 (_gastos1_2000)
CREATE PROCEDURE [proc_gastos1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [mes], [anulado], [fecha], [nit], [vencimiento], [factura], [cuentacontable], [valor], [espera], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA], [DOCUMENTO]
    FROM [gastos1_2000]
END
GO

-- proc_gastos1_2000LoadByPrimaryKey: LoadByPrimaryKey of gastos1_2000 (_gastos1_2000)
CREATE PROCEDURE [proc_gastos1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [mes], [anulado], [fecha], [nit], [vencimiento], [factura], [cuentacontable], [valor], [espera], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA], [DOCUMENTO]
    FROM [gastos1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_gastos1_2000Insert: Insert of gastos1_2000 (_gastos1_2000)
CREATE PROCEDURE [proc_gastos1_2000Insert]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Fecha datetime,
    @Nit char(20),
    @Vencimiento datetime,
    @Factura varchar(12),
    @Cuentacontable varchar(20),
    @Valor decimal(18,2),
    @Espera int,
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3),
    @DOCUMENTO char(12)
)
AS
BEGIN
    INSERT INTO [gastos1_2000] ([numero], [mes], [anulado], [fecha], [nit], [vencimiento], [factura], [cuentacontable], [valor], [espera], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA], [DOCUMENTO])
    VALUES (@Numero, @Mes, @Anulado, @Fecha, @Nit, @Vencimiento, @Factura, @Cuentacontable, @Valor, @Espera, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @NUM_DOC_ESPERA, @ZONA, @DOCUMENTO)
END
GO

-- proc_gastos1_2000Update: Update of gastos1_2000 (_gastos1_2000)
CREATE PROCEDURE [proc_gastos1_2000Update]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Fecha datetime,
    @Nit char(20),
    @Vencimiento datetime,
    @Factura varchar(12),
    @Cuentacontable varchar(20),
    @Valor decimal(18,2),
    @Espera int,
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3),
    @DOCUMENTO char(12)
)
AS
BEGIN
    UPDATE [gastos1_2000]
    SET [mes] = @Mes,
        [anulado] = @Anulado,
        [fecha] = @Fecha,
        [nit] = @Nit,
        [vencimiento] = @Vencimiento,
        [factura] = @Factura,
        [cuentacontable] = @Cuentacontable,
        [valor] = @Valor,
        [espera] = @Espera,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA,
        [DOCUMENTO] = @DOCUMENTO
    WHERE [numero] = @Numero
END
GO

-- proc_gastos1_2000Delete: Delete of gastos1_2000 (_gastos1_2000)
CREATE PROCEDURE [proc_gastos1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [gastos1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_gastos2_2000LoadAll: LoadAll of gastos2_2000 (_gastos2_2000)
CREATE PROCEDURE [proc_gastos2_2000LoadAll]
AS
BEGIN
    SELECT [id], [numero], [anulado], [cuentacontable], [descripcion], [valor], [naturaleza], [ccostos], [NIT]
    FROM [gastos2_2000]
END
GO

-- proc_gastos2_2000LoadByPrimaryKey: LoadByPrimaryKey of gastos2_2000 (_gastos2_2000)
CREATE PROCEDURE [proc_gastos2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [id], [numero], [anulado], [cuentacontable], [descripcion], [valor], [naturaleza], [ccostos], [NIT]
    FROM [gastos2_2000]
    WHERE [id] = @Id
END
GO

-- proc_gastos2_2000Insert: Insert of gastos2_2000 (_gastos2_2000)
CREATE PROCEDURE [proc_gastos2_2000Insert]
(
    @Id int OUTPUT,
    @Numero char(12),
    @Anulado int,
    @Cuentacontable varchar(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Naturaleza int,
    @Ccostos varchar(20),
    @NIT char(20)
)
AS
BEGIN
    INSERT INTO [gastos2_2000] ([numero], [anulado], [cuentacontable], [descripcion], [valor], [naturaleza], [ccostos], [NIT])
    VALUES (@Numero, @Anulado, @Cuentacontable, @Descripcion, @Valor, @Naturaleza, @Ccostos, @NIT)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_gastos2_2000Update: Update of gastos2_2000 (_gastos2_2000)
CREATE PROCEDURE [proc_gastos2_2000Update]
(
    @Id int,
    @Numero char(12),
    @Anulado int,
    @Cuentacontable varchar(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Naturaleza int,
    @Ccostos varchar(20),
    @NIT char(20)
)
AS
BEGIN
    UPDATE [gastos2_2000]
    SET [numero] = @Numero,
        [anulado] = @Anulado,
        [cuentacontable] = @Cuentacontable,
        [descripcion] = @Descripcion,
        [valor] = @Valor,
        [naturaleza] = @Naturaleza,
        [ccostos] = @Ccostos,
        [NIT] = @NIT
    WHERE [id] = @Id
END
GO

-- proc_gastos2_2000Delete: Delete of gastos2_2000 (_gastos2_2000)
CREATE PROCEDURE [proc_gastos2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [gastos2_2000]
    WHERE [id] = @Id
END
GO

-- proc_INILoadAll: LoadAll of INI (_INI)
CREATE PROCEDURE [proc_INILoadAll]
AS
BEGIN
    SELECT [Nit], [Valor]
    FROM [INI]
END
GO

-- proc_INILoadByPrimaryKey: LoadByPrimaryKey of INI (_INI)
CREATE PROCEDURE [proc_INILoadByPrimaryKey]
(
    @Nit varchar(20)
)
AS
BEGIN
    SELECT [Nit], [Valor]
    FROM [INI]
    WHERE [Nit] = @Nit
END
GO

-- proc_INIInsert: Insert of INI (_INI)
CREATE PROCEDURE [proc_INIInsert]
(
    @Nit varchar(20),
    @Valor int
)
AS
BEGIN
    INSERT INTO [INI] ([Nit], [Valor])
    VALUES (@Nit, @Valor)
END
GO

-- proc_INIUpdate: Update of INI (_INI)
CREATE PROCEDURE [proc_INIUpdate]
(
    @Nit varchar(20),
    @Valor int
)
AS
BEGIN
    UPDATE [INI]
    SET [Valor] = @Valor
    WHERE [Nit] = @Nit
END
GO

-- proc_INIDelete: Delete of INI (_INI)
CREATE PROCEDURE [proc_INIDelete]
(
    @Nit varchar(20)
)
AS
BEGIN
    DELETE FROM [INI]
    WHERE [Nit] = @Nit
END
GO

-- proc_Liquidacionconfeccionesprodt_detallesLoadAll: LoadAll of Liquidacionconfeccionesprodt_detalles (_Liquidacionconfeccionesprodt_detalles)
CREATE PROCEDURE [proc_Liquidacionconfeccionesprodt_detallesLoadAll]
AS
BEGIN
    SELECT [numero], [id], [asignacion], [referencia], [descripcion], [cantidad], [UNIDADMEDIDA], [cantidadentregada], [valor], [subtotal], [costotalproceso], [anulado], [ccostos], [observaciones]
    FROM [Liquidacionconfeccionesprodt_detalles]
END
GO

-- proc_Liquidacionconfeccionesprodt_detallesLoadByPrimaryKey: LoadByPrimaryKey of Liquidacionconfeccionesprodt_detalles (_Liquidacionconfeccionesprodt_detalles)
CREATE PROCEDURE [proc_Liquidacionconfeccionesprodt_detallesLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [numero], [id], [asignacion], [referencia], [descripcion], [cantidad], [UNIDADMEDIDA], [cantidadentregada], [valor], [subtotal], [costotalproceso], [anulado], [ccostos], [observaciones]
    FROM [Liquidacionconfeccionesprodt_detalles]
    WHERE [id] = @Id
END
GO

-- proc_Liquidacionconfeccionesprodt_detallesInsert: Insert of Liquidacionconfeccionesprodt_detalles (_Liquidacionconfeccionesprodt_detalles)
CREATE PROCEDURE [proc_Liquidacionconfeccionesprodt_detallesInsert]
(
    @Numero char(12),
    @Id int OUTPUT,
    @Asignacion varchar(3),
    @Referencia varchar(50),
    @Descripcion varchar(1000),
    @Cantidad decimal(18,2),
    @UNIDADMEDIDA char(15),
    @Cantidadentregada decimal(18,2),
    @Valor decimal(18,2),
    @Subtotal decimal(18,2),
    @Costotalproceso decimal(18,2),
    @Anulado int,
    @Ccostos char(20),
    @Observaciones varchar(4000)
)
AS
BEGIN
    INSERT INTO [Liquidacionconfeccionesprodt_detalles] ([numero], [asignacion], [referencia], [descripcion], [cantidad], [UNIDADMEDIDA], [cantidadentregada], [valor], [subtotal], [costotalproceso], [anulado], [ccostos], [observaciones])
    VALUES (@Numero, @Asignacion, @Referencia, @Descripcion, @Cantidad, @UNIDADMEDIDA, @Cantidadentregada, @Valor, @Subtotal, @Costotalproceso, @Anulado, @Ccostos, @Observaciones)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_Liquidacionconfeccionesprodt_detallesUpdate: Update of Liquidacionconfeccionesprodt_detalles (_Liquidacionconfeccionesprodt_detalles)
CREATE PROCEDURE [proc_Liquidacionconfeccionesprodt_detallesUpdate]
(
    @Numero char(12),
    @Id int,
    @Asignacion varchar(3),
    @Referencia varchar(50),
    @Descripcion varchar(1000),
    @Cantidad decimal(18,2),
    @UNIDADMEDIDA char(15),
    @Cantidadentregada decimal(18,2),
    @Valor decimal(18,2),
    @Subtotal decimal(18,2),
    @Costotalproceso decimal(18,2),
    @Anulado int,
    @Ccostos char(20),
    @Observaciones varchar(4000)
)
AS
BEGIN
    UPDATE [Liquidacionconfeccionesprodt_detalles]
    SET [numero] = @Numero,
        [asignacion] = @Asignacion,
        [referencia] = @Referencia,
        [descripcion] = @Descripcion,
        [cantidad] = @Cantidad,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [cantidadentregada] = @Cantidadentregada,
        [valor] = @Valor,
        [subtotal] = @Subtotal,
        [costotalproceso] = @Costotalproceso,
        [anulado] = @Anulado,
        [ccostos] = @Ccostos,
        [observaciones] = @Observaciones
    WHERE [id] = @Id
END
GO

-- proc_Liquidacionconfeccionesprodt_detallesDelete: Delete of Liquidacionconfeccionesprodt_detalles (_Liquidacionconfeccionesprodt_detalles)
CREATE PROCEDURE [proc_Liquidacionconfeccionesprodt_detallesDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [Liquidacionconfeccionesprodt_detalles]
    WHERE [id] = @Id
END
GO

-- proc_Liquidacionconfeccionesprodt_encabezadoLoadAll: LoadAll of Liquidacionconfeccionesprodt_encabezado (_Liquidacionconfeccionesprodt_encabezado)
CREATE PROCEDURE [proc_Liquidacionconfeccionesprodt_encabezadoLoadAll]
AS
BEGIN
    SELECT [numero], [tipoorden], [nit], [mes], [FECHACREACION], [fecha], [fechaentrega], [referencia], [BODEGALIQUIDAR], [BODEGA], [anulado], [espera], [valor], [CLAVEUSUARIO], [OBSERVACIONES], [SITIOENT], [ZONA], [totalprendasconfeccionar], [campana], [ordencompra], [ordencomproducciontextil]
    FROM [Liquidacionconfeccionesprodt_encabezado]
END
GO

-- proc_Liquidacionconfeccionesprodt_encabezadoLoadByPrimaryKey: LoadByPrimaryKey of Liquidacionconfeccionesprodt_encabezado (_Liquidacionconfeccionesprodt_encabezado)
CREATE PROCEDURE [proc_Liquidacionconfeccionesprodt_encabezadoLoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [tipoorden], [nit], [mes], [FECHACREACION], [fecha], [fechaentrega], [referencia], [BODEGALIQUIDAR], [BODEGA], [anulado], [espera], [valor], [CLAVEUSUARIO], [OBSERVACIONES], [SITIOENT], [ZONA], [totalprendasconfeccionar], [campana], [ordencompra], [ordencomproducciontextil]
    FROM [Liquidacionconfeccionesprodt_encabezado]
    WHERE [numero] = @Numero
END
GO

-- proc_Liquidacionconfeccionesprodt_encabezadoInsert: Insert of Liquidacionconfeccionesprodt_encabezado (_Liquidacionconfeccionesprodt_encabezado)
CREATE PROCEDURE [proc_Liquidacionconfeccionesprodt_encabezadoInsert]
(
    @Numero char(12),
    @Tipoorden varchar(3),
    @Nit char(20),
    @Mes char(6),
    @FECHACREACION datetime,
    @Fecha datetime,
    @Fechaentrega datetime,
    @Referencia varchar(20),
    @BODEGALIQUIDAR char(3),
    @BODEGA char(3),
    @Anulado int,
    @Espera int,
    @Valor decimal(18,2),
    @CLAVEUSUARIO char(8),
    @OBSERVACIONES varchar(4000),
    @SITIOENT char(30),
    @ZONA char(3),
    @Totalprendasconfeccionar decimal(18,2),
    @Campana varchar(4000),
    @Ordencompra varchar(4000),
    @Ordencomproducciontextil varchar(4000)
)
AS
BEGIN
    INSERT INTO [Liquidacionconfeccionesprodt_encabezado] ([numero], [tipoorden], [nit], [mes], [FECHACREACION], [fecha], [fechaentrega], [referencia], [BODEGALIQUIDAR], [BODEGA], [anulado], [espera], [valor], [CLAVEUSUARIO], [OBSERVACIONES], [SITIOENT], [ZONA], [totalprendasconfeccionar], [campana], [ordencompra], [ordencomproducciontextil])
    VALUES (@Numero, @Tipoorden, @Nit, @Mes, @FECHACREACION, @Fecha, @Fechaentrega, @Referencia, @BODEGALIQUIDAR, @BODEGA, @Anulado, @Espera, @Valor, @CLAVEUSUARIO, @OBSERVACIONES, @SITIOENT, @ZONA, @Totalprendasconfeccionar, @Campana, @Ordencompra, @Ordencomproducciontextil)
END
GO

-- proc_Liquidacionconfeccionesprodt_encabezadoUpdate: Update of Liquidacionconfeccionesprodt_encabezado (_Liquidacionconfeccionesprodt_encabezado)
CREATE PROCEDURE [proc_Liquidacionconfeccionesprodt_encabezadoUpdate]
(
    @Numero char(12),
    @Tipoorden varchar(3),
    @Nit char(20),
    @Mes char(6),
    @FECHACREACION datetime,
    @Fecha datetime,
    @Fechaentrega datetime,
    @Referencia varchar(20),
    @BODEGALIQUIDAR char(3),
    @BODEGA char(3),
    @Anulado int,
    @Espera int,
    @Valor decimal(18,2),
    @CLAVEUSUARIO char(8),
    @OBSERVACIONES varchar(4000),
    @SITIOENT char(30),
    @ZONA char(3),
    @Totalprendasconfeccionar decimal(18,2),
    @Campana varchar(4000),
    @Ordencompra varchar(4000),
    @Ordencomproducciontextil varchar(4000)
)
AS
BEGIN
    UPDATE [Liquidacionconfeccionesprodt_encabezado]
    SET [tipoorden] = @Tipoorden,
        [nit] = @Nit,
        [mes] = @Mes,
        [FECHACREACION] = @FECHACREACION,
        [fecha] = @Fecha,
        [fechaentrega] = @Fechaentrega,
        [referencia] = @Referencia,
        [BODEGALIQUIDAR] = @BODEGALIQUIDAR,
        [BODEGA] = @BODEGA,
        [anulado] = @Anulado,
        [espera] = @Espera,
        [valor] = @Valor,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [OBSERVACIONES] = @OBSERVACIONES,
        [SITIOENT] = @SITIOENT,
        [ZONA] = @ZONA,
        [totalprendasconfeccionar] = @Totalprendasconfeccionar,
        [campana] = @Campana,
        [ordencompra] = @Ordencompra,
        [ordencomproducciontextil] = @Ordencomproducciontextil
    WHERE [numero] = @Numero
END
GO

-- proc_Liquidacionconfeccionesprodt_encabezadoDelete: Delete of Liquidacionconfeccionesprodt_encabezado (_Liquidacionconfeccionesprodt_encabezado)
CREATE PROCEDURE [proc_Liquidacionconfeccionesprodt_encabezadoDelete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [Liquidacionconfeccionesprodt_encabezado]
    WHERE [numero] = @Numero
END
GO

-- proc_Liquidacionordenesprodt1_2000LoadAll: LoadAll of Liquidacionordenesprodt1_2000 (_Liquidacionordenesprodt1_2000)
CREATE PROCEDURE [proc_Liquidacionordenesprodt1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [tipoorden], [nit], [mes], [FECHACREACION], [fecha], [fechaentrega], [referencia], [BODEGALIQUIDAR], [BODEGA], [anulado], [espera], [valor], [CLAVEUSUARIO], [OBSERVACIONES], [SITIOENT], [ZONA], [consumoliquidar], [totalprendasconfeccionar], [totaltelaliquidada], [campana], [ordencompra], [ordencomproducciontextil], [t1codigo], [t2codigo], [t3codigo], [t4codigo], [t5codigo], [t6codigo], [t1consumo], [t2consumo], [t3consumo], [t4consumo], [t5consumo], [t6consumo]
    FROM [Liquidacionordenesprodt1_2000]
END
GO

-- proc_Liquidacionordenesprodt1_2000LoadByPrimaryKey: LoadByPrimaryKey of Liquidacionordenesprodt1_2000 (_Liquidacionordenesprodt1_2000)
CREATE PROCEDURE [proc_Liquidacionordenesprodt1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [tipoorden], [nit], [mes], [FECHACREACION], [fecha], [fechaentrega], [referencia], [BODEGALIQUIDAR], [BODEGA], [anulado], [espera], [valor], [CLAVEUSUARIO], [OBSERVACIONES], [SITIOENT], [ZONA], [consumoliquidar], [totalprendasconfeccionar], [totaltelaliquidada], [campana], [ordencompra], [ordencomproducciontextil], [t1codigo], [t2codigo], [t3codigo], [t4codigo], [t5codigo], [t6codigo], [t1consumo], [t2consumo], [t3consumo], [t4consumo], [t5consumo], [t6consumo]
    FROM [Liquidacionordenesprodt1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_Liquidacionordenesprodt1_2000Insert: Insert of Liquidacionordenesprodt1_2000 (_Liquidacionordenesprodt1_2000)
CREATE PROCEDURE [proc_Liquidacionordenesprodt1_2000Insert]
(
    @Numero char(12),
    @Tipoorden varchar(3),
    @Nit char(20),
    @Mes char(6),
    @FECHACREACION datetime,
    @Fecha datetime,
    @Fechaentrega datetime,
    @Referencia varchar(20),
    @BODEGALIQUIDAR char(3),
    @BODEGA char(3),
    @Anulado int,
    @Espera int,
    @Valor decimal(18,2),
    @CLAVEUSUARIO char(8),
    @OBSERVACIONES varchar(4000),
    @SITIOENT char(30),
    @ZONA char(3),
    @Consumoliquidar decimal(18,2),
    @Totalprendasconfeccionar decimal(18,2),
    @Totaltelaliquidada decimal(18,2),
    @Campana varchar(4000),
    @Ordencompra varchar(4000),
    @Ordencomproducciontextil varchar(4000),
    @T1codigo varchar(20),
    @T2codigo varchar(20),
    @T3codigo varchar(20),
    @T4codigo varchar(20),
    @T5codigo varchar(20),
    @T6codigo varchar(20),
    @T1consumo decimal(18,2),
    @T2consumo decimal(18,2),
    @T3consumo decimal(18,2),
    @T4consumo decimal(18,2),
    @T5consumo decimal(18,2),
    @T6consumo decimal(18,2)
)
AS
BEGIN
    INSERT INTO [Liquidacionordenesprodt1_2000] ([numero], [tipoorden], [nit], [mes], [FECHACREACION], [fecha], [fechaentrega], [referencia], [BODEGALIQUIDAR], [BODEGA], [anulado], [espera], [valor], [CLAVEUSUARIO], [OBSERVACIONES], [SITIOENT], [ZONA], [consumoliquidar], [totalprendasconfeccionar], [totaltelaliquidada], [campana], [ordencompra], [ordencomproducciontextil], [t1codigo], [t2codigo], [t3codigo], [t4codigo], [t5codigo], [t6codigo], [t1consumo], [t2consumo], [t3consumo], [t4consumo], [t5consumo], [t6consumo])
    VALUES (@Numero, @Tipoorden, @Nit, @Mes, @FECHACREACION, @Fecha, @Fechaentrega, @Referencia, @BODEGALIQUIDAR, @BODEGA, @Anulado, @Espera, @Valor, @CLAVEUSUARIO, @OBSERVACIONES, @SITIOENT, @ZONA, @Consumoliquidar, @Totalprendasconfeccionar, @Totaltelaliquidada, @Campana, @Ordencompra, @Ordencomproducciontextil, @T1codigo, @T2codigo, @T3codigo, @T4codigo, @T5codigo, @T6codigo, @T1consumo, @T2consumo, @T3consumo, @T4consumo, @T5consumo, @T6consumo)
END
GO

-- proc_Liquidacionordenesprodt1_2000Update: Update of Liquidacionordenesprodt1_2000 (_Liquidacionordenesprodt1_2000)
CREATE PROCEDURE [proc_Liquidacionordenesprodt1_2000Update]
(
    @Numero char(12),
    @Tipoorden varchar(3),
    @Nit char(20),
    @Mes char(6),
    @FECHACREACION datetime,
    @Fecha datetime,
    @Fechaentrega datetime,
    @Referencia varchar(20),
    @BODEGALIQUIDAR char(3),
    @BODEGA char(3),
    @Anulado int,
    @Espera int,
    @Valor decimal(18,2),
    @CLAVEUSUARIO char(8),
    @OBSERVACIONES varchar(4000),
    @SITIOENT char(30),
    @ZONA char(3),
    @Consumoliquidar decimal(18,2),
    @Totalprendasconfeccionar decimal(18,2),
    @Totaltelaliquidada decimal(18,2),
    @Campana varchar(4000),
    @Ordencompra varchar(4000),
    @Ordencomproducciontextil varchar(4000),
    @T1codigo varchar(20),
    @T2codigo varchar(20),
    @T3codigo varchar(20),
    @T4codigo varchar(20),
    @T5codigo varchar(20),
    @T6codigo varchar(20),
    @T1consumo decimal(18,2),
    @T2consumo decimal(18,2),
    @T3consumo decimal(18,2),
    @T4consumo decimal(18,2),
    @T5consumo decimal(18,2),
    @T6consumo decimal(18,2)
)
AS
BEGIN
    UPDATE [Liquidacionordenesprodt1_2000]
    SET [tipoorden] = @Tipoorden,
        [nit] = @Nit,
        [mes] = @Mes,
        [FECHACREACION] = @FECHACREACION,
        [fecha] = @Fecha,
        [fechaentrega] = @Fechaentrega,
        [referencia] = @Referencia,
        [BODEGALIQUIDAR] = @BODEGALIQUIDAR,
        [BODEGA] = @BODEGA,
        [anulado] = @Anulado,
        [espera] = @Espera,
        [valor] = @Valor,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [OBSERVACIONES] = @OBSERVACIONES,
        [SITIOENT] = @SITIOENT,
        [ZONA] = @ZONA,
        [consumoliquidar] = @Consumoliquidar,
        [totalprendasconfeccionar] = @Totalprendasconfeccionar,
        [totaltelaliquidada] = @Totaltelaliquidada,
        [campana] = @Campana,
        [ordencompra] = @Ordencompra,
        [ordencomproducciontextil] = @Ordencomproducciontextil,
        [t1codigo] = @T1codigo,
        [t2codigo] = @T2codigo,
        [t3codigo] = @T3codigo,
        [t4codigo] = @T4codigo,
        [t5codigo] = @T5codigo,
        [t6codigo] = @T6codigo,
        [t1consumo] = @T1consumo,
        [t2consumo] = @T2consumo,
        [t3consumo] = @T3consumo,
        [t4consumo] = @T4consumo,
        [t5consumo] = @T5consumo,
        [t6consumo] = @T6consumo
    WHERE [numero] = @Numero
END
GO

-- proc_Liquidacionordenesprodt1_2000Delete: Delete of Liquidacionordenesprodt1_2000 (_Liquidacionordenesprodt1_2000)
CREATE PROCEDURE [proc_Liquidacionordenesprodt1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [Liquidacionordenesprodt1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_Liquidacionordenesprodt2_2000LoadAll: LoadAll of Liquidacionordenesprodt2_2000 (_Liquidacionordenesprodt2_2000)
CREATE PROCEDURE [proc_Liquidacionordenesprodt2_2000LoadAll]
AS
BEGIN
    SELECT [numero], [id], [asignacion], [referencia], [descripcion], [cantidad], [UNIDADMEDIDA], [lote], [rollo], [tela], [consumo], [cantidadliquidar], [desperdicioproceso], [sobranterollo], [toleranciadesperdicio], [telafaltante], [consumosubtotal], [valor], [subtotal], [subtotaltela], [anulado], [ccostos], [observaciones]
    FROM [Liquidacionordenesprodt2_2000]
END
GO

-- proc_Liquidacionordenesprodt2_2000LoadByPrimaryKey: LoadByPrimaryKey of Liquidacionordenesprodt2_2000 (_Liquidacionordenesprodt2_2000)
CREATE PROCEDURE [proc_Liquidacionordenesprodt2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [numero], [id], [asignacion], [referencia], [descripcion], [cantidad], [UNIDADMEDIDA], [lote], [rollo], [tela], [consumo], [cantidadliquidar], [desperdicioproceso], [sobranterollo], [toleranciadesperdicio], [telafaltante], [consumosubtotal], [valor], [subtotal], [subtotaltela], [anulado], [ccostos], [observaciones]
    FROM [Liquidacionordenesprodt2_2000]
    WHERE [id] = @Id
END
GO

-- proc_Liquidacionordenesprodt2_2000Insert: Insert of Liquidacionordenesprodt2_2000 (_Liquidacionordenesprodt2_2000)
CREATE PROCEDURE [proc_Liquidacionordenesprodt2_2000Insert]
(
    @Numero char(12),
    @Id int OUTPUT,
    @Asignacion varchar(3),
    @Referencia varchar(50),
    @Descripcion varchar(1000),
    @Cantidad decimal(18,2),
    @UNIDADMEDIDA char(15),
    @Lote varchar(20),
    @Rollo varchar(4000),
    @Tela varchar(4000),
    @Consumo decimal(18,2),
    @Cantidadliquidar decimal(18,2),
    @Desperdicioproceso decimal(18,2),
    @Sobranterollo decimal(18,2),
    @Toleranciadesperdicio decimal(18,2),
    @Telafaltante decimal(18,2),
    @Consumosubtotal decimal(18,2),
    @Valor decimal(18,2),
    @Subtotal decimal(18,2),
    @Subtotaltela decimal(18,2),
    @Anulado int,
    @Ccostos char(20),
    @Observaciones varchar(4000)
)
AS
BEGIN
    INSERT INTO [Liquidacionordenesprodt2_2000] ([numero], [asignacion], [referencia], [descripcion], [cantidad], [UNIDADMEDIDA], [lote], [rollo], [tela], [consumo], [cantidadliquidar], [desperdicioproceso], [sobranterollo], [toleranciadesperdicio], [telafaltante], [consumosubtotal], [valor], [subtotal], [subtotaltela], [anulado], [ccostos], [observaciones])
    VALUES (@Numero, @Asignacion, @Referencia, @Descripcion, @Cantidad, @UNIDADMEDIDA, @Lote, @Rollo, @Tela, @Consumo, @Cantidadliquidar, @Desperdicioproceso, @Sobranterollo, @Toleranciadesperdicio, @Telafaltante, @Consumosubtotal, @Valor, @Subtotal, @Subtotaltela, @Anulado, @Ccostos, @Observaciones)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_Liquidacionordenesprodt2_2000Update: Update of Liquidacionordenesprodt2_2000 (_Liquidacionordenesprodt2_2000)
CREATE PROCEDURE [proc_Liquidacionordenesprodt2_2000Update]
(
    @Numero char(12),
    @Id int,
    @Asignacion varchar(3),
    @Referencia varchar(50),
    @Descripcion varchar(1000),
    @Cantidad decimal(18,2),
    @UNIDADMEDIDA char(15),
    @Lote varchar(20),
    @Rollo varchar(4000),
    @Tela varchar(4000),
    @Consumo decimal(18,2),
    @Cantidadliquidar decimal(18,2),
    @Desperdicioproceso decimal(18,2),
    @Sobranterollo decimal(18,2),
    @Toleranciadesperdicio decimal(18,2),
    @Telafaltante decimal(18,2),
    @Consumosubtotal decimal(18,2),
    @Valor decimal(18,2),
    @Subtotal decimal(18,2),
    @Subtotaltela decimal(18,2),
    @Anulado int,
    @Ccostos char(20),
    @Observaciones varchar(4000)
)
AS
BEGIN
    UPDATE [Liquidacionordenesprodt2_2000]
    SET [numero] = @Numero,
        [asignacion] = @Asignacion,
        [referencia] = @Referencia,
        [descripcion] = @Descripcion,
        [cantidad] = @Cantidad,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [lote] = @Lote,
        [rollo] = @Rollo,
        [tela] = @Tela,
        [consumo] = @Consumo,
        [cantidadliquidar] = @Cantidadliquidar,
        [desperdicioproceso] = @Desperdicioproceso,
        [sobranterollo] = @Sobranterollo,
        [toleranciadesperdicio] = @Toleranciadesperdicio,
        [telafaltante] = @Telafaltante,
        [consumosubtotal] = @Consumosubtotal,
        [valor] = @Valor,
        [subtotal] = @Subtotal,
        [subtotaltela] = @Subtotaltela,
        [anulado] = @Anulado,
        [ccostos] = @Ccostos,
        [observaciones] = @Observaciones
    WHERE [id] = @Id
END
GO

-- proc_Liquidacionordenesprodt2_2000Delete: Delete of Liquidacionordenesprodt2_2000 (_Liquidacionordenesprodt2_2000)
CREATE PROCEDURE [proc_Liquidacionordenesprodt2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [Liquidacionordenesprodt2_2000]
    WHERE [id] = @Id
END
GO

-- proc_MovimientosContablesLoadAll: LoadAll of MovimientosContables (_MovimientosContables)
CREATE PROCEDURE [proc_MovimientosContablesLoadAll]
AS
BEGIN
    SELECT [id], [numero], [anulado], [cuentacontable], [descripcion], [debito], [credito], [naturaleza], [ccostos], [NIT]
    FROM [MovimientosContables]
END
GO

-- proc_MovimientosContablesLoadByPrimaryKey: LoadByPrimaryKey of MovimientosContables (_MovimientosContables)
CREATE PROCEDURE [proc_MovimientosContablesLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [id], [numero], [anulado], [cuentacontable], [descripcion], [debito], [credito], [naturaleza], [ccostos], [NIT]
    FROM [MovimientosContables]
    WHERE [id] = @Id
END
GO

-- proc_MovimientosContablesInsert: Insert of MovimientosContables (_MovimientosContables)
CREATE PROCEDURE [proc_MovimientosContablesInsert]
(
    @Id int OUTPUT,
    @Numero char(12),
    @Anulado int,
    @Cuentacontable varchar(20),
    @Descripcion varchar(40),
    @Debito decimal(18,2),
    @Credito decimal(18,2),
    @Naturaleza int,
    @Ccostos varchar(20),
    @NIT char(20)
)
AS
BEGIN
    INSERT INTO [MovimientosContables] ([numero], [anulado], [cuentacontable], [descripcion], [debito], [credito], [naturaleza], [ccostos], [NIT])
    VALUES (@Numero, @Anulado, @Cuentacontable, @Descripcion, @Debito, @Credito, @Naturaleza, @Ccostos, @NIT)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_MovimientosContablesUpdate: Update of MovimientosContables (_MovimientosContables)
CREATE PROCEDURE [proc_MovimientosContablesUpdate]
(
    @Id int,
    @Numero char(12),
    @Anulado int,
    @Cuentacontable varchar(20),
    @Descripcion varchar(40),
    @Debito decimal(18,2),
    @Credito decimal(18,2),
    @Naturaleza int,
    @Ccostos varchar(20),
    @NIT char(20)
)
AS
BEGIN
    UPDATE [MovimientosContables]
    SET [numero] = @Numero,
        [anulado] = @Anulado,
        [cuentacontable] = @Cuentacontable,
        [descripcion] = @Descripcion,
        [debito] = @Debito,
        [credito] = @Credito,
        [naturaleza] = @Naturaleza,
        [ccostos] = @Ccostos,
        [NIT] = @NIT
    WHERE [id] = @Id
END
GO

-- proc_MovimientosContablesDelete: Delete of MovimientosContables (_MovimientosContables)
CREATE PROCEDURE [proc_MovimientosContablesDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [MovimientosContables]
    WHERE [id] = @Id
END
GO

-- proc_nc_cxc1_2000LoadAll: LoadAll of nc_cxc1_2000 (_nc_cxc1_2000)
CREATE PROCEDURE [proc_nc_cxc1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [mes], [espera], [anulado], [fecha], [nit], [cuentacontable], [valor], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA]
    FROM [nc_cxc1_2000]
END
GO

-- proc_nc_cxc1_2000LoadByPrimaryKey: LoadByPrimaryKey of nc_cxc1_2000 (_nc_cxc1_2000)
CREATE PROCEDURE [proc_nc_cxc1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [mes], [espera], [anulado], [fecha], [nit], [cuentacontable], [valor], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA]
    FROM [nc_cxc1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_nc_cxc1_2000Insert: Insert of nc_cxc1_2000 (_nc_cxc1_2000)
CREATE PROCEDURE [proc_nc_cxc1_2000Insert]
(
    @Numero char(12),
    @Mes char(6),
    @Espera int,
    @Anulado int,
    @Fecha datetime,
    @Nit char(20),
    @Cuentacontable varchar(20),
    @Valor decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    INSERT INTO [nc_cxc1_2000] ([numero], [mes], [espera], [anulado], [fecha], [nit], [cuentacontable], [valor], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA])
    VALUES (@Numero, @Mes, @Espera, @Anulado, @Fecha, @Nit, @Cuentacontable, @Valor, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @NUM_DOC_ESPERA, @ZONA)
END
GO

-- proc_nc_cxc1_2000Update: Update of nc_cxc1_2000 (_nc_cxc1_2000)
CREATE PROCEDURE [proc_nc_cxc1_2000Update]
(
    @Numero char(12),
    @Mes char(6),
    @Espera int,
    @Anulado int,
    @Fecha datetime,
    @Nit char(20),
    @Cuentacontable varchar(20),
    @Valor decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    UPDATE [nc_cxc1_2000]
    SET [mes] = @Mes,
        [espera] = @Espera,
        [anulado] = @Anulado,
        [fecha] = @Fecha,
        [nit] = @Nit,
        [cuentacontable] = @Cuentacontable,
        [valor] = @Valor,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA
    WHERE [numero] = @Numero
END
GO

-- proc_nc_cxc1_2000Delete: Delete of nc_cxc1_2000 (_nc_cxc1_2000)
CREATE PROCEDURE [proc_nc_cxc1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [nc_cxc1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_nc_cxc2_2000LoadAll: LoadAll of nc_cxc2_2000 (_nc_cxc2_2000)
CREATE PROCEDURE [proc_nc_cxc2_2000LoadAll]
AS
BEGIN
    SELECT [id], [numero], [factura], [valor], [cuentacontable], [naturaleza], [anulado], [descripcion], [CCOSTOS]
    FROM [nc_cxc2_2000]
END
GO

-- proc_nc_cxc2_2000LoadByPrimaryKey: LoadByPrimaryKey of nc_cxc2_2000 (_nc_cxc2_2000)
CREATE PROCEDURE [proc_nc_cxc2_2000LoadByPrimaryKey]
(
    @Id char(22)
)
AS
BEGIN
    SELECT [id], [numero], [factura], [valor], [cuentacontable], [naturaleza], [anulado], [descripcion], [CCOSTOS]
    FROM [nc_cxc2_2000]
    WHERE [id] = @Id
END
GO

-- proc_nc_cxc2_2000Insert: Insert of nc_cxc2_2000 (_nc_cxc2_2000)
CREATE PROCEDURE [proc_nc_cxc2_2000Insert]
(
    @Id char(22),
    @Numero char(12),
    @Factura varchar(50),
    @Valor decimal(18,2),
    @Cuentacontable varchar(20),
    @Naturaleza int,
    @Anulado int,
    @Descripcion varchar(40),
    @CCOSTOS char(20)
)
AS
BEGIN
    INSERT INTO [nc_cxc2_2000] ([id], [numero], [factura], [valor], [cuentacontable], [naturaleza], [anulado], [descripcion], [CCOSTOS])
    VALUES (@Id, @Numero, @Factura, @Valor, @Cuentacontable, @Naturaleza, @Anulado, @Descripcion, @CCOSTOS)
END
GO

-- proc_nc_cxc2_2000Update: Update of nc_cxc2_2000 (_nc_cxc2_2000)
CREATE PROCEDURE [proc_nc_cxc2_2000Update]
(
    @Id char(22),
    @Numero char(12),
    @Factura varchar(50),
    @Valor decimal(18,2),
    @Cuentacontable varchar(20),
    @Naturaleza int,
    @Anulado int,
    @Descripcion varchar(40),
    @CCOSTOS char(20)
)
AS
BEGIN
    UPDATE [nc_cxc2_2000]
    SET [numero] = @Numero,
        [factura] = @Factura,
        [valor] = @Valor,
        [cuentacontable] = @Cuentacontable,
        [naturaleza] = @Naturaleza,
        [anulado] = @Anulado,
        [descripcion] = @Descripcion,
        [CCOSTOS] = @CCOSTOS
    WHERE [id] = @Id
END
GO

-- proc_nc_cxc2_2000Delete: Delete of nc_cxc2_2000 (_nc_cxc2_2000)
CREATE PROCEDURE [proc_nc_cxc2_2000Delete]
(
    @Id char(22)
)
AS
BEGIN
    DELETE FROM [nc_cxc2_2000]
    WHERE [id] = @Id
END
GO

-- proc_nc_cxp1_2000LoadAll: LoadAll of nc_cxp1_2000 (_nc_cxp1_2000)
CREATE PROCEDURE [proc_nc_cxp1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [mes], [anulado], [espera], [fecha], [nit], [valor], [cuentacontable], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA]
    FROM [nc_cxp1_2000]
END
GO

-- proc_nc_cxp1_2000LoadByPrimaryKey: LoadByPrimaryKey of nc_cxp1_2000 (_nc_cxp1_2000)
CREATE PROCEDURE [proc_nc_cxp1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [mes], [anulado], [espera], [fecha], [nit], [valor], [cuentacontable], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA]
    FROM [nc_cxp1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_nc_cxp1_2000Insert: Insert of nc_cxp1_2000 (_nc_cxp1_2000)
CREATE PROCEDURE [proc_nc_cxp1_2000Insert]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Espera int,
    @Fecha datetime,
    @Nit char(20),
    @Valor decimal(18,2),
    @Cuentacontable varchar(20),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12)
)
AS
BEGIN
    INSERT INTO [nc_cxp1_2000] ([numero], [mes], [anulado], [espera], [fecha], [nit], [valor], [cuentacontable], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA])
    VALUES (@Numero, @Mes, @Anulado, @Espera, @Fecha, @Nit, @Valor, @Cuentacontable, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @NUM_DOC_ESPERA)
END
GO

-- proc_nc_cxp1_2000Update: Update of nc_cxp1_2000 (_nc_cxp1_2000)
CREATE PROCEDURE [proc_nc_cxp1_2000Update]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Espera int,
    @Fecha datetime,
    @Nit char(20),
    @Valor decimal(18,2),
    @Cuentacontable varchar(20),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12)
)
AS
BEGIN
    UPDATE [nc_cxp1_2000]
    SET [mes] = @Mes,
        [anulado] = @Anulado,
        [espera] = @Espera,
        [fecha] = @Fecha,
        [nit] = @Nit,
        [valor] = @Valor,
        [cuentacontable] = @Cuentacontable,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA
    WHERE [numero] = @Numero
END
GO

-- proc_nc_cxp1_2000Delete: Delete of nc_cxp1_2000 (_nc_cxp1_2000)
CREATE PROCEDURE [proc_nc_cxp1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [nc_cxp1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_nc_cxp2_2000LoadAll: LoadAll of nc_cxp2_2000 (_nc_cxp2_2000)
CREATE PROCEDURE [proc_nc_cxp2_2000LoadAll]
AS
BEGIN
    SELECT [numero], [factura], [id], [anulado], [descripcion], [valor], [naturaleza], [cuentacontable], [CCOSTOS]
    FROM [nc_cxp2_2000]
END
GO

-- proc_nc_cxp2_2000LoadByPrimaryKey: LoadByPrimaryKey of nc_cxp2_2000 (_nc_cxp2_2000)
CREATE PROCEDURE [proc_nc_cxp2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [numero], [factura], [id], [anulado], [descripcion], [valor], [naturaleza], [cuentacontable], [CCOSTOS]
    FROM [nc_cxp2_2000]
    WHERE [id] = @Id
END
GO

-- proc_nc_cxp2_2000Insert: Insert of nc_cxp2_2000 (_nc_cxp2_2000)
CREATE PROCEDURE [proc_nc_cxp2_2000Insert]
(
    @Numero char(12),
    @Factura varchar(12),
    @Id int OUTPUT,
    @Anulado int,
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Naturaleza int,
    @Cuentacontable varchar(20),
    @CCOSTOS char(20)
)
AS
BEGIN
    INSERT INTO [nc_cxp2_2000] ([numero], [factura], [anulado], [descripcion], [valor], [naturaleza], [cuentacontable], [CCOSTOS])
    VALUES (@Numero, @Factura, @Anulado, @Descripcion, @Valor, @Naturaleza, @Cuentacontable, @CCOSTOS)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_nc_cxp2_2000Update: Update of nc_cxp2_2000 (_nc_cxp2_2000)
CREATE PROCEDURE [proc_nc_cxp2_2000Update]
(
    @Numero char(12),
    @Factura varchar(12),
    @Id int,
    @Anulado int,
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Naturaleza int,
    @Cuentacontable varchar(20),
    @CCOSTOS char(20)
)
AS
BEGIN
    UPDATE [nc_cxp2_2000]
    SET [numero] = @Numero,
        [factura] = @Factura,
        [anulado] = @Anulado,
        [descripcion] = @Descripcion,
        [valor] = @Valor,
        [naturaleza] = @Naturaleza,
        [cuentacontable] = @Cuentacontable,
        [CCOSTOS] = @CCOSTOS
    WHERE [id] = @Id
END
GO

-- proc_nc_cxp2_2000Delete: Delete of nc_cxp2_2000 (_nc_cxp2_2000)
CREATE PROCEDURE [proc_nc_cxp2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [nc_cxp2_2000]
    WHERE [id] = @Id
END
GO

-- proc_nd_cxc1_2000LoadAll: LoadAll of nd_cxc1_2000 (_nd_cxc1_2000)
CREATE PROCEDURE [proc_nd_cxc1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [anulado], [espera], [nit], [fecha], [cuentacontable], [mes], [valor], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA]
    FROM [nd_cxc1_2000]
END
GO

-- proc_nd_cxc1_2000LoadByPrimaryKey: LoadByPrimaryKey of nd_cxc1_2000 (_nd_cxc1_2000)
CREATE PROCEDURE [proc_nd_cxc1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [anulado], [espera], [nit], [fecha], [cuentacontable], [mes], [valor], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA]
    FROM [nd_cxc1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_nd_cxc1_2000Insert: Insert of nd_cxc1_2000 (_nd_cxc1_2000)
CREATE PROCEDURE [proc_nd_cxc1_2000Insert]
(
    @Numero char(12),
    @Anulado int,
    @Espera int,
    @Nit char(20),
    @Fecha datetime,
    @Cuentacontable varchar(20),
    @Mes char(6),
    @Valor decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    INSERT INTO [nd_cxc1_2000] ([numero], [anulado], [espera], [nit], [fecha], [cuentacontable], [mes], [valor], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA])
    VALUES (@Numero, @Anulado, @Espera, @Nit, @Fecha, @Cuentacontable, @Mes, @Valor, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @NUM_DOC_ESPERA, @ZONA)
END
GO

-- proc_nd_cxc1_2000Update: Update of nd_cxc1_2000 (_nd_cxc1_2000)
CREATE PROCEDURE [proc_nd_cxc1_2000Update]
(
    @Numero char(12),
    @Anulado int,
    @Espera int,
    @Nit char(20),
    @Fecha datetime,
    @Cuentacontable varchar(20),
    @Mes char(6),
    @Valor decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    UPDATE [nd_cxc1_2000]
    SET [anulado] = @Anulado,
        [espera] = @Espera,
        [nit] = @Nit,
        [fecha] = @Fecha,
        [cuentacontable] = @Cuentacontable,
        [mes] = @Mes,
        [valor] = @Valor,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA
    WHERE [numero] = @Numero
END
GO

-- proc_nd_cxc1_2000Delete: Delete of nd_cxc1_2000 (_nd_cxc1_2000)
CREATE PROCEDURE [proc_nd_cxc1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [nd_cxc1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_nd_cxc2_2000LoadAll: LoadAll of nd_cxc2_2000 (_nd_cxc2_2000)
CREATE PROCEDURE [proc_nd_cxc2_2000LoadAll]
AS
BEGIN
    SELECT [numero], [id], [factura], [cuentacontable], [valor], [naturaleza], [anulado], [descripcion], [CCOSTOS]
    FROM [nd_cxc2_2000]
END
GO

-- proc_nd_cxc2_2000LoadByPrimaryKey: LoadByPrimaryKey of nd_cxc2_2000 (_nd_cxc2_2000)
CREATE PROCEDURE [proc_nd_cxc2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [numero], [id], [factura], [cuentacontable], [valor], [naturaleza], [anulado], [descripcion], [CCOSTOS]
    FROM [nd_cxc2_2000]
    WHERE [id] = @Id
END
GO

-- proc_nd_cxc2_2000Insert: Insert of nd_cxc2_2000 (_nd_cxc2_2000)
CREATE PROCEDURE [proc_nd_cxc2_2000Insert]
(
    @Numero char(12),
    @Id int OUTPUT,
    @Factura varchar(12),
    @Cuentacontable varchar(20),
    @Valor decimal(18,2),
    @Naturaleza int,
    @Anulado int,
    @Descripcion varchar(40),
    @CCOSTOS char(20)
)
AS
BEGIN
    INSERT INTO [nd_cxc2_2000] ([numero], [factura], [cuentacontable], [valor], [naturaleza], [anulado], [descripcion], [CCOSTOS])
    VALUES (@Numero, @Factura, @Cuentacontable, @Valor, @Naturaleza, @Anulado, @Descripcion, @CCOSTOS)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_nd_cxc2_2000Update: Update of nd_cxc2_2000 (_nd_cxc2_2000)
CREATE PROCEDURE [proc_nd_cxc2_2000Update]
(
    @Numero char(12),
    @Id int,
    @Factura varchar(12),
    @Cuentacontable varchar(20),
    @Valor decimal(18,2),
    @Naturaleza int,
    @Anulado int,
    @Descripcion varchar(40),
    @CCOSTOS char(20)
)
AS
BEGIN
    UPDATE [nd_cxc2_2000]
    SET [numero] = @Numero,
        [factura] = @Factura,
        [cuentacontable] = @Cuentacontable,
        [valor] = @Valor,
        [naturaleza] = @Naturaleza,
        [anulado] = @Anulado,
        [descripcion] = @Descripcion,
        [CCOSTOS] = @CCOSTOS
    WHERE [id] = @Id
END
GO

-- proc_nd_cxc2_2000Delete: Delete of nd_cxc2_2000 (_nd_cxc2_2000)
CREATE PROCEDURE [proc_nd_cxc2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [nd_cxc2_2000]
    WHERE [id] = @Id
END
GO

-- proc_nd_cxp1_2000LoadAll: LoadAll of nd_cxp1_2000 (_nd_cxp1_2000)
CREATE PROCEDURE [proc_nd_cxp1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [mes], [anulado], [espera], [fecha], [nit], [valor], [cuentacontable], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA]
    FROM [nd_cxp1_2000]
END
GO

-- proc_nd_cxp1_2000LoadByPrimaryKey: LoadByPrimaryKey of nd_cxp1_2000 (_nd_cxp1_2000)
CREATE PROCEDURE [proc_nd_cxp1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [mes], [anulado], [espera], [fecha], [nit], [valor], [cuentacontable], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA]
    FROM [nd_cxp1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_nd_cxp1_2000Insert: Insert of nd_cxp1_2000 (_nd_cxp1_2000)
CREATE PROCEDURE [proc_nd_cxp1_2000Insert]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Espera int,
    @Fecha datetime,
    @Nit char(20),
    @Valor decimal(18,2),
    @Cuentacontable varchar(20),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12)
)
AS
BEGIN
    INSERT INTO [nd_cxp1_2000] ([numero], [mes], [anulado], [espera], [fecha], [nit], [valor], [cuentacontable], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA])
    VALUES (@Numero, @Mes, @Anulado, @Espera, @Fecha, @Nit, @Valor, @Cuentacontable, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @NUM_DOC_ESPERA)
END
GO

-- proc_nd_cxp1_2000Update: Update of nd_cxp1_2000 (_nd_cxp1_2000)
CREATE PROCEDURE [proc_nd_cxp1_2000Update]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Espera int,
    @Fecha datetime,
    @Nit char(20),
    @Valor decimal(18,2),
    @Cuentacontable varchar(20),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12)
)
AS
BEGIN
    UPDATE [nd_cxp1_2000]
    SET [mes] = @Mes,
        [anulado] = @Anulado,
        [espera] = @Espera,
        [fecha] = @Fecha,
        [nit] = @Nit,
        [valor] = @Valor,
        [cuentacontable] = @Cuentacontable,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA
    WHERE [numero] = @Numero
END
GO

-- proc_nd_cxp1_2000Delete: Delete of nd_cxp1_2000 (_nd_cxp1_2000)
CREATE PROCEDURE [proc_nd_cxp1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [nd_cxp1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_nd_cxp2_2000LoadAll: LoadAll of nd_cxp2_2000 (_nd_cxp2_2000)
CREATE PROCEDURE [proc_nd_cxp2_2000LoadAll]
AS
BEGIN
    SELECT [numero], [id], [factura], [descripcion], [valor], [naturaleza], [anulado], [cuentacontable], [CCOSTOS]
    FROM [nd_cxp2_2000]
END
GO

-- proc_nd_cxp2_2000LoadByPrimaryKey: LoadByPrimaryKey of nd_cxp2_2000 (_nd_cxp2_2000)
CREATE PROCEDURE [proc_nd_cxp2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [numero], [id], [factura], [descripcion], [valor], [naturaleza], [anulado], [cuentacontable], [CCOSTOS]
    FROM [nd_cxp2_2000]
    WHERE [id] = @Id
END
GO

-- proc_nd_cxp2_2000Insert: Insert of nd_cxp2_2000 (_nd_cxp2_2000)
CREATE PROCEDURE [proc_nd_cxp2_2000Insert]
(
    @Numero char(12),
    @Id int OUTPUT,
    @Factura varchar(12),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Naturaleza int,
    @Anulado int,
    @Cuentacontable varchar(20),
    @CCOSTOS char(20)
)
AS
BEGIN
    INSERT INTO [nd_cxp2_2000] ([numero], [factura], [descripcion], [valor], [naturaleza], [anulado], [cuentacontable], [CCOSTOS])
    VALUES (@Numero, @Factura, @Descripcion, @Valor, @Naturaleza, @Anulado, @Cuentacontable, @CCOSTOS)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_nd_cxp2_2000Update: Update of nd_cxp2_2000 (_nd_cxp2_2000)
CREATE PROCEDURE [proc_nd_cxp2_2000Update]
(
    @Numero char(12),
    @Id int,
    @Factura varchar(12),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Naturaleza int,
    @Anulado int,
    @Cuentacontable varchar(20),
    @CCOSTOS char(20)
)
AS
BEGIN
    UPDATE [nd_cxp2_2000]
    SET [numero] = @Numero,
        [factura] = @Factura,
        [descripcion] = @Descripcion,
        [valor] = @Valor,
        [naturaleza] = @Naturaleza,
        [anulado] = @Anulado,
        [cuentacontable] = @Cuentacontable,
        [CCOSTOS] = @CCOSTOS
    WHERE [id] = @Id
END
GO

-- proc_nd_cxp2_2000Delete: Delete of nd_cxp2_2000 (_nd_cxp2_2000)
CREATE PROCEDURE [proc_nd_cxp2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [nd_cxp2_2000]
    WHERE [id] = @Id
END
GO

-- proc_NotasInternas_EncabezadoLoadAll: LoadAll of NotasInternas_Encabezado (_NotasInternas_Encabezado)
CREATE PROCEDURE [proc_NotasInternas_EncabezadoLoadAll]
AS
BEGIN
    SELECT [numero], [mes], [anulado], [fecha], [vencimiento], [factura], [comprobante], [cuentacontable], [valor], [espera], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA]
    FROM [NotasInternas_Encabezado]
END
GO

-- proc_NotasInternas_EncabezadoLoadByPrimaryKey: LoadByPrimaryKey of NotasInternas_Encabezado (_NotasInternas_Encabezado)
CREATE PROCEDURE [proc_NotasInternas_EncabezadoLoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [mes], [anulado], [fecha], [vencimiento], [factura], [comprobante], [cuentacontable], [valor], [espera], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA]
    FROM [NotasInternas_Encabezado]
    WHERE [numero] = @Numero
END
GO

-- proc_NotasInternas_EncabezadoInsert: Insert of NotasInternas_Encabezado (_NotasInternas_Encabezado)
CREATE PROCEDURE [proc_NotasInternas_EncabezadoInsert]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Fecha datetime,
    @Vencimiento datetime,
    @Factura varchar(12),
    @Comprobante varchar(3),
    @Cuentacontable varchar(20),
    @Valor decimal(18,2),
    @Espera int,
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    INSERT INTO [NotasInternas_Encabezado] ([numero], [mes], [anulado], [fecha], [vencimiento], [factura], [comprobante], [cuentacontable], [valor], [espera], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA])
    VALUES (@Numero, @Mes, @Anulado, @Fecha, @Vencimiento, @Factura, @Comprobante, @Cuentacontable, @Valor, @Espera, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @NUM_DOC_ESPERA, @ZONA)
END
GO

-- proc_NotasInternas_EncabezadoUpdate: Update of NotasInternas_Encabezado (_NotasInternas_Encabezado)
CREATE PROCEDURE [proc_NotasInternas_EncabezadoUpdate]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Fecha datetime,
    @Vencimiento datetime,
    @Factura varchar(12),
    @Comprobante varchar(3),
    @Cuentacontable varchar(20),
    @Valor decimal(18,2),
    @Espera int,
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    UPDATE [NotasInternas_Encabezado]
    SET [mes] = @Mes,
        [anulado] = @Anulado,
        [fecha] = @Fecha,
        [vencimiento] = @Vencimiento,
        [factura] = @Factura,
        [comprobante] = @Comprobante,
        [cuentacontable] = @Cuentacontable,
        [valor] = @Valor,
        [espera] = @Espera,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA
    WHERE [numero] = @Numero
END
GO

-- proc_NotasInternas_EncabezadoDelete: Delete of NotasInternas_Encabezado (_NotasInternas_Encabezado)
CREATE PROCEDURE [proc_NotasInternas_EncabezadoDelete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [NotasInternas_Encabezado]
    WHERE [numero] = @Numero
END
GO

-- proc_OrdenesComprasLoadAll: LoadAll of OrdenesCompras (_OrdenesCompras)
CREATE PROCEDURE [proc_OrdenesComprasLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Cliente], [Reviso], [Aprobo]
    FROM [OrdenesCompras]
END
GO

-- proc_OrdenesComprasLoadByPrimaryKey: LoadByPrimaryKey of OrdenesCompras (_OrdenesCompras)
CREATE PROCEDURE [proc_OrdenesComprasLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Cliente], [Reviso], [Aprobo]
    FROM [OrdenesCompras]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_OrdenesComprasInsert: Insert of OrdenesCompras (_OrdenesCompras)
CREATE PROCEDURE [proc_OrdenesComprasInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime,
    @Cliente varchar(20),
    @Reviso varchar(20),
    @Aprobo varchar(20)
)
AS
BEGIN
    INSERT INTO [OrdenesCompras] ([Fecha], [Cliente], [Reviso], [Aprobo])
    VALUES (@Fecha, @Cliente, @Reviso, @Aprobo)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_OrdenesComprasUpdate: Update of OrdenesCompras (_OrdenesCompras)
CREATE PROCEDURE [proc_OrdenesComprasUpdate]
(
    @Consecutivo int,
    @Fecha datetime,
    @Cliente varchar(20),
    @Reviso varchar(20),
    @Aprobo varchar(20)
)
AS
BEGIN
    UPDATE [OrdenesCompras]
    SET [Fecha] = @Fecha,
        [Cliente] = @Cliente,
        [Reviso] = @Reviso,
        [Aprobo] = @Aprobo
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_OrdenesComprasDelete: Delete of OrdenesCompras (_OrdenesCompras)
CREATE PROCEDURE [proc_OrdenesComprasDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [OrdenesCompras]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_ordenesconfeccion_detallesLoadAll: LoadAll of ordenesconfeccion_detalles (_ordenesconfeccion_detalles)
CREATE PROCEDURE [proc_ordenesconfeccion_detallesLoadAll]
AS
BEGIN
    SELECT [numero], [id], [asignacion], [referencia], [descripcion], [cantidad], [UNIDADMEDIDA], [lote], [rollo], [consumo], [consumosubtotal], [valor], [subtotal], [anulado], [ccostos], [ENSAMBLADO]
    FROM [ordenesconfeccion_detalles]
END
GO

-- proc_ordenesconfeccion_detallesLoadByPrimaryKey: LoadByPrimaryKey of ordenesconfeccion_detalles (_ordenesconfeccion_detalles)
CREATE PROCEDURE [proc_ordenesconfeccion_detallesLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [numero], [id], [asignacion], [referencia], [descripcion], [cantidad], [UNIDADMEDIDA], [lote], [rollo], [consumo], [consumosubtotal], [valor], [subtotal], [anulado], [ccostos], [ENSAMBLADO]
    FROM [ordenesconfeccion_detalles]
    WHERE [id] = @Id
END
GO

-- proc_ordenesconfeccion_detallesInsert: Insert of ordenesconfeccion_detalles (_ordenesconfeccion_detalles)
CREATE PROCEDURE [proc_ordenesconfeccion_detallesInsert]
(
    @Numero char(12),
    @Id int OUTPUT,
    @Asignacion varchar(3),
    @Referencia varchar(50),
    @Descripcion varchar(1000),
    @Cantidad decimal(18,2),
    @UNIDADMEDIDA char(15),
    @Lote varchar(20),
    @Rollo varchar(4000),
    @Consumo decimal(18,2),
    @Consumosubtotal decimal(18,2),
    @Valor decimal(18,2),
    @Subtotal decimal(18,2),
    @Anulado int,
    @Ccostos char(20),
    @ENSAMBLADO int
)
AS
BEGIN
    INSERT INTO [ordenesconfeccion_detalles] ([numero], [asignacion], [referencia], [descripcion], [cantidad], [UNIDADMEDIDA], [lote], [rollo], [consumo], [consumosubtotal], [valor], [subtotal], [anulado], [ccostos], [ENSAMBLADO])
    VALUES (@Numero, @Asignacion, @Referencia, @Descripcion, @Cantidad, @UNIDADMEDIDA, @Lote, @Rollo, @Consumo, @Consumosubtotal, @Valor, @Subtotal, @Anulado, @Ccostos, @ENSAMBLADO)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_ordenesconfeccion_detallesUpdate: Update of ordenesconfeccion_detalles (_ordenesconfeccion_detalles)
CREATE PROCEDURE [proc_ordenesconfeccion_detallesUpdate]
(
    @Numero char(12),
    @Id int,
    @Asignacion varchar(3),
    @Referencia varchar(50),
    @Descripcion varchar(1000),
    @Cantidad decimal(18,2),
    @UNIDADMEDIDA char(15),
    @Lote varchar(20),
    @Rollo varchar(4000),
    @Consumo decimal(18,2),
    @Consumosubtotal decimal(18,2),
    @Valor decimal(18,2),
    @Subtotal decimal(18,2),
    @Anulado int,
    @Ccostos char(20),
    @ENSAMBLADO int
)
AS
BEGIN
    UPDATE [ordenesconfeccion_detalles]
    SET [numero] = @Numero,
        [asignacion] = @Asignacion,
        [referencia] = @Referencia,
        [descripcion] = @Descripcion,
        [cantidad] = @Cantidad,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [lote] = @Lote,
        [rollo] = @Rollo,
        [consumo] = @Consumo,
        [consumosubtotal] = @Consumosubtotal,
        [valor] = @Valor,
        [subtotal] = @Subtotal,
        [anulado] = @Anulado,
        [ccostos] = @Ccostos,
        [ENSAMBLADO] = @ENSAMBLADO
    WHERE [id] = @Id
END
GO

-- proc_ordenesconfeccion_detallesDelete: Delete of ordenesconfeccion_detalles (_ordenesconfeccion_detalles)
CREATE PROCEDURE [proc_ordenesconfeccion_detallesDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [ordenesconfeccion_detalles]
    WHERE [id] = @Id
END
GO

-- proc_ordenesconfeccion_encabezadoLoadAll: LoadAll of ordenesconfeccion_encabezado (_ordenesconfeccion_encabezado)
CREATE PROCEDURE [proc_ordenesconfeccion_encabezadoLoadAll]
AS
BEGIN
    SELECT [numero], [tipoorden], [nit], [proveedor], [mes], [FECHACREACION], [fecha], [fechaentrega], [referencia], [BODEGA], [BODEGAINSUMOS], [anulado], [espera], [valor], [CLAVEUSUARIO], [OBSERVACIONES], [SITIOENT], [ZONA], [consumotela], [totalprendasconfeccionar], [campana], [numeroliquidacion], [ordencompra]
    FROM [ordenesconfeccion_encabezado]
END
GO

-- proc_ordenesconfeccion_encabezadoLoadByPrimaryKey: LoadByPrimaryKey of ordenesconfeccion_encabezado (_ordenesconfeccion_encabezado)
CREATE PROCEDURE [proc_ordenesconfeccion_encabezadoLoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [tipoorden], [nit], [proveedor], [mes], [FECHACREACION], [fecha], [fechaentrega], [referencia], [BODEGA], [BODEGAINSUMOS], [anulado], [espera], [valor], [CLAVEUSUARIO], [OBSERVACIONES], [SITIOENT], [ZONA], [consumotela], [totalprendasconfeccionar], [campana], [numeroliquidacion], [ordencompra]
    FROM [ordenesconfeccion_encabezado]
    WHERE [numero] = @Numero
END
GO

-- proc_ordenesconfeccion_encabezadoInsert: Insert of ordenesconfeccion_encabezado (_ordenesconfeccion_encabezado)
CREATE PROCEDURE [proc_ordenesconfeccion_encabezadoInsert]
(
    @Numero char(12),
    @Tipoorden varchar(3),
    @Nit char(20),
    @Proveedor varchar(20),
    @Mes char(6),
    @FECHACREACION datetime,
    @Fecha datetime,
    @Fechaentrega datetime,
    @Referencia varchar(20),
    @BODEGA char(3),
    @BODEGAINSUMOS char(3),
    @Anulado int,
    @Espera int,
    @Valor decimal(18,2),
    @CLAVEUSUARIO char(8),
    @OBSERVACIONES varchar(4000),
    @SITIOENT char(30),
    @ZONA char(3),
    @Consumotela decimal(18,2),
    @Totalprendasconfeccionar decimal(18,2),
    @Campana varchar(4000),
    @Numeroliquidacion varchar(4000),
    @Ordencompra varchar(4000)
)
AS
BEGIN
    INSERT INTO [ordenesconfeccion_encabezado] ([numero], [tipoorden], [nit], [proveedor], [mes], [FECHACREACION], [fecha], [fechaentrega], [referencia], [BODEGA], [BODEGAINSUMOS], [anulado], [espera], [valor], [CLAVEUSUARIO], [OBSERVACIONES], [SITIOENT], [ZONA], [consumotela], [totalprendasconfeccionar], [campana], [numeroliquidacion], [ordencompra])
    VALUES (@Numero, @Tipoorden, @Nit, @Proveedor, @Mes, @FECHACREACION, @Fecha, @Fechaentrega, @Referencia, @BODEGA, @BODEGAINSUMOS, @Anulado, @Espera, @Valor, @CLAVEUSUARIO, @OBSERVACIONES, @SITIOENT, @ZONA, @Consumotela, @Totalprendasconfeccionar, @Campana, @Numeroliquidacion, @Ordencompra)
END
GO

-- proc_ordenesconfeccion_encabezadoUpdate: Update of ordenesconfeccion_encabezado (_ordenesconfeccion_encabezado)
CREATE PROCEDURE [proc_ordenesconfeccion_encabezadoUpdate]
(
    @Numero char(12),
    @Tipoorden varchar(3),
    @Nit char(20),
    @Proveedor varchar(20),
    @Mes char(6),
    @FECHACREACION datetime,
    @Fecha datetime,
    @Fechaentrega datetime,
    @Referencia varchar(20),
    @BODEGA char(3),
    @BODEGAINSUMOS char(3),
    @Anulado int,
    @Espera int,
    @Valor decimal(18,2),
    @CLAVEUSUARIO char(8),
    @OBSERVACIONES varchar(4000),
    @SITIOENT char(30),
    @ZONA char(3),
    @Consumotela decimal(18,2),
    @Totalprendasconfeccionar decimal(18,2),
    @Campana varchar(4000),
    @Numeroliquidacion varchar(4000),
    @Ordencompra varchar(4000)
)
AS
BEGIN
    UPDATE [ordenesconfeccion_encabezado]
    SET [tipoorden] = @Tipoorden,
        [nit] = @Nit,
        [proveedor] = @Proveedor,
        [mes] = @Mes,
        [FECHACREACION] = @FECHACREACION,
        [fecha] = @Fecha,
        [fechaentrega] = @Fechaentrega,
        [referencia] = @Referencia,
        [BODEGA] = @BODEGA,
        [BODEGAINSUMOS] = @BODEGAINSUMOS,
        [anulado] = @Anulado,
        [espera] = @Espera,
        [valor] = @Valor,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [OBSERVACIONES] = @OBSERVACIONES,
        [SITIOENT] = @SITIOENT,
        [ZONA] = @ZONA,
        [consumotela] = @Consumotela,
        [totalprendasconfeccionar] = @Totalprendasconfeccionar,
        [campana] = @Campana,
        [numeroliquidacion] = @Numeroliquidacion,
        [ordencompra] = @Ordencompra
    WHERE [numero] = @Numero
END
GO

-- proc_ordenesconfeccion_encabezadoDelete: Delete of ordenesconfeccion_encabezado (_ordenesconfeccion_encabezado)
CREATE PROCEDURE [proc_ordenesconfeccion_encabezadoDelete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [ordenesconfeccion_encabezado]
    WHERE [numero] = @Numero
END
GO

-- proc_ordenesprod1_2000LoadAll: LoadAll of ordenesprod1_2000 (_ordenesprod1_2000)
CREATE PROCEDURE [proc_ordenesprod1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [mes], [fecha], [anulado], [espera], [despacho], [nit], [vendedor], [iva], [valor], [descuento], [FECHACREACION], [CLAVEUSUARIO], [DEPARTAMENTO], [OBSERVACIONES], [DOCUMENTO], [FORMAPAG], [SITIOENT], [TASACAMBIO], [OBSERVACIONDOS], [OBSERVACIONTRES], [OBSERVACIONCUAT], [OBSERVACIONE], [ZONA], [BODEGA], [TERMINADA], [FACTURADA]
    FROM [ordenesprod1_2000]
END
GO

-- proc_ordenesprod1_2000LoadByPrimaryKey: LoadByPrimaryKey of ordenesprod1_2000 (_ordenesprod1_2000)
CREATE PROCEDURE [proc_ordenesprod1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [mes], [fecha], [anulado], [espera], [despacho], [nit], [vendedor], [iva], [valor], [descuento], [FECHACREACION], [CLAVEUSUARIO], [DEPARTAMENTO], [OBSERVACIONES], [DOCUMENTO], [FORMAPAG], [SITIOENT], [TASACAMBIO], [OBSERVACIONDOS], [OBSERVACIONTRES], [OBSERVACIONCUAT], [OBSERVACIONE], [ZONA], [BODEGA], [TERMINADA], [FACTURADA]
    FROM [ordenesprod1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_ordenesprod1_2000Insert: Insert of ordenesprod1_2000 (_ordenesprod1_2000)
CREATE PROCEDURE [proc_ordenesprod1_2000Insert]
(
    @Numero char(12),
    @Mes char(6),
    @Fecha datetime,
    @Anulado int,
    @Espera int,
    @Despacho datetime,
    @Nit char(20),
    @Vendedor char(4),
    @Iva decimal(18,2),
    @Valor decimal(18,2),
    @Descuento decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @DEPARTAMENTO char(15),
    @OBSERVACIONES char(80),
    @DOCUMENTO char(12),
    @FORMAPAG char(30),
    @SITIOENT char(30),
    @TASACAMBIO decimal(18,2),
    @OBSERVACIONDOS char(78),
    @OBSERVACIONTRES char(78),
    @OBSERVACIONCUAT char(78),
    @OBSERVACIONE char(78),
    @ZONA char(3),
    @BODEGA char(3),
    @TERMINADA int,
    @FACTURADA int
)
AS
BEGIN
    INSERT INTO [ordenesprod1_2000] ([numero], [mes], [fecha], [anulado], [espera], [despacho], [nit], [vendedor], [iva], [valor], [descuento], [FECHACREACION], [CLAVEUSUARIO], [DEPARTAMENTO], [OBSERVACIONES], [DOCUMENTO], [FORMAPAG], [SITIOENT], [TASACAMBIO], [OBSERVACIONDOS], [OBSERVACIONTRES], [OBSERVACIONCUAT], [OBSERVACIONE], [ZONA], [BODEGA], [TERMINADA], [FACTURADA])
    VALUES (@Numero, @Mes, @Fecha, @Anulado, @Espera, @Despacho, @Nit, @Vendedor, @Iva, @Valor, @Descuento, @FECHACREACION, @CLAVEUSUARIO, @DEPARTAMENTO, @OBSERVACIONES, @DOCUMENTO, @FORMAPAG, @SITIOENT, @TASACAMBIO, @OBSERVACIONDOS, @OBSERVACIONTRES, @OBSERVACIONCUAT, @OBSERVACIONE, @ZONA, @BODEGA, @TERMINADA, @FACTURADA)
END
GO

-- proc_ordenesprod1_2000Update: Update of ordenesprod1_2000 (_ordenesprod1_2000)
CREATE PROCEDURE [proc_ordenesprod1_2000Update]
(
    @Numero char(12),
    @Mes char(6),
    @Fecha datetime,
    @Anulado int,
    @Espera int,
    @Despacho datetime,
    @Nit char(20),
    @Vendedor char(4),
    @Iva decimal(18,2),
    @Valor decimal(18,2),
    @Descuento decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @DEPARTAMENTO char(15),
    @OBSERVACIONES char(80),
    @DOCUMENTO char(12),
    @FORMAPAG char(30),
    @SITIOENT char(30),
    @TASACAMBIO decimal(18,2),
    @OBSERVACIONDOS char(78),
    @OBSERVACIONTRES char(78),
    @OBSERVACIONCUAT char(78),
    @OBSERVACIONE char(78),
    @ZONA char(3),
    @BODEGA char(3),
    @TERMINADA int,
    @FACTURADA int
)
AS
BEGIN
    UPDATE [ordenesprod1_2000]
    SET [mes] = @Mes,
        [fecha] = @Fecha,
        [anulado] = @Anulado,
        [espera] = @Espera,
        [despacho] = @Despacho,
        [nit] = @Nit,
        [vendedor] = @Vendedor,
        [iva] = @Iva,
        [valor] = @Valor,
        [descuento] = @Descuento,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [DEPARTAMENTO] = @DEPARTAMENTO,
        [OBSERVACIONES] = @OBSERVACIONES,
        [DOCUMENTO] = @DOCUMENTO,
        [FORMAPAG] = @FORMAPAG,
        [SITIOENT] = @SITIOENT,
        [TASACAMBIO] = @TASACAMBIO,
        [OBSERVACIONDOS] = @OBSERVACIONDOS,
        [OBSERVACIONTRES] = @OBSERVACIONTRES,
        [OBSERVACIONCUAT] = @OBSERVACIONCUAT,
        [OBSERVACIONE] = @OBSERVACIONE,
        [ZONA] = @ZONA,
        [BODEGA] = @BODEGA,
        [TERMINADA] = @TERMINADA,
        [FACTURADA] = @FACTURADA
    WHERE [numero] = @Numero
END
GO

-- proc_ordenesprod1_2000Delete: Delete of ordenesprod1_2000 (_ordenesprod1_2000)
CREATE PROCEDURE [proc_ordenesprod1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [ordenesprod1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_ordenesprod2_2000LoadAll: LoadAll of ordenesprod2_2000 (_ordenesprod2_2000)
CREATE PROCEDURE [proc_ordenesprod2_2000LoadAll]
AS
BEGIN
    SELECT [numero], [id], [referencia], [descripcion], [valor], [cantidad], [descuento], [aumento], [anulado], [tarifaiva], [ccostos], [UNIDADMEDIDA], [DOLARES], [ENSAMBLADO], [factor], [area], [Figura], [base], [altura], [peso], [pesointerior], [propietario], [subtotal], [dext], [dint], [orden], [pesounitario], [subtotalunitario], [padre], [subtotalnuevo]
    FROM [ordenesprod2_2000]
END
GO

-- proc_ordenesprod2_2000LoadByPrimaryKey: LoadByPrimaryKey of ordenesprod2_2000 (_ordenesprod2_2000)
CREATE PROCEDURE [proc_ordenesprod2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [numero], [id], [referencia], [descripcion], [valor], [cantidad], [descuento], [aumento], [anulado], [tarifaiva], [ccostos], [UNIDADMEDIDA], [DOLARES], [ENSAMBLADO], [factor], [area], [Figura], [base], [altura], [peso], [pesointerior], [propietario], [subtotal], [dext], [dint], [orden], [pesounitario], [subtotalunitario], [padre], [subtotalnuevo]
    FROM [ordenesprod2_2000]
    WHERE [id] = @Id
END
GO

-- proc_ordenesprod2_2000Insert: Insert of ordenesprod2_2000 (_ordenesprod2_2000)
CREATE PROCEDURE [proc_ordenesprod2_2000Insert]
(
    @Numero char(12),
    @Id int OUTPUT,
    @Referencia char(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Descuento decimal(18,2),
    @Aumento decimal(18,2),
    @Anulado int,
    @Tarifaiva decimal(18,2),
    @Ccostos char(20),
    @UNIDADMEDIDA char(15),
    @DOLARES decimal(18,2),
    @ENSAMBLADO int,
    @Factor decimal(18,2),
    @Area decimal(18,2),
    @Figura varchar(3),
    @Base decimal(18,2),
    @Altura decimal(18,2),
    @Peso decimal(18,2),
    @Pesointerior decimal(18,2),
    @Propietario char(20),
    @Subtotal decimal(18,2),
    @Dext decimal(18,2),
    @Dint decimal(18,2),
    @Orden int,
    @Pesounitario decimal(18,2),
    @Subtotalunitario decimal(18,2),
    @Padre int,
    @Subtotalnuevo decimal(18,2)
)
AS
BEGIN
    INSERT INTO [ordenesprod2_2000] ([numero], [referencia], [descripcion], [valor], [cantidad], [descuento], [aumento], [anulado], [tarifaiva], [ccostos], [UNIDADMEDIDA], [DOLARES], [ENSAMBLADO], [factor], [area], [Figura], [base], [altura], [peso], [pesointerior], [propietario], [subtotal], [dext], [dint], [orden], [pesounitario], [subtotalunitario], [padre], [subtotalnuevo])
    VALUES (@Numero, @Referencia, @Descripcion, @Valor, @Cantidad, @Descuento, @Aumento, @Anulado, @Tarifaiva, @Ccostos, @UNIDADMEDIDA, @DOLARES, @ENSAMBLADO, @Factor, @Area, @Figura, @Base, @Altura, @Peso, @Pesointerior, @Propietario, @Subtotal, @Dext, @Dint, @Orden, @Pesounitario, @Subtotalunitario, @Padre, @Subtotalnuevo)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_ordenesprod2_2000Update: Update of ordenesprod2_2000 (_ordenesprod2_2000)
CREATE PROCEDURE [proc_ordenesprod2_2000Update]
(
    @Numero char(12),
    @Id int,
    @Referencia char(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Descuento decimal(18,2),
    @Aumento decimal(18,2),
    @Anulado int,
    @Tarifaiva decimal(18,2),
    @Ccostos char(20),
    @UNIDADMEDIDA char(15),
    @DOLARES decimal(18,2),
    @ENSAMBLADO int,
    @Factor decimal(18,2),
    @Area decimal(18,2),
    @Figura varchar(3),
    @Base decimal(18,2),
    @Altura decimal(18,2),
    @Peso decimal(18,2),
    @Pesointerior decimal(18,2),
    @Propietario char(20),
    @Subtotal decimal(18,2),
    @Dext decimal(18,2),
    @Dint decimal(18,2),
    @Orden int,
    @Pesounitario decimal(18,2),
    @Subtotalunitario decimal(18,2),
    @Padre int,
    @Subtotalnuevo decimal(18,2)
)
AS
BEGIN
    UPDATE [ordenesprod2_2000]
    SET [numero] = @Numero,
        [referencia] = @Referencia,
        [descripcion] = @Descripcion,
        [valor] = @Valor,
        [cantidad] = @Cantidad,
        [descuento] = @Descuento,
        [aumento] = @Aumento,
        [anulado] = @Anulado,
        [tarifaiva] = @Tarifaiva,
        [ccostos] = @Ccostos,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [DOLARES] = @DOLARES,
        [ENSAMBLADO] = @ENSAMBLADO,
        [factor] = @Factor,
        [area] = @Area,
        [Figura] = @Figura,
        [base] = @Base,
        [altura] = @Altura,
        [peso] = @Peso,
        [pesointerior] = @Pesointerior,
        [propietario] = @Propietario,
        [subtotal] = @Subtotal,
        [dext] = @Dext,
        [dint] = @Dint,
        [orden] = @Orden,
        [pesounitario] = @Pesounitario,
        [subtotalunitario] = @Subtotalunitario,
        [padre] = @Padre,
        [subtotalnuevo] = @Subtotalnuevo
    WHERE [id] = @Id
END
GO

-- proc_ordenesprod2_2000Delete: Delete of ordenesprod2_2000 (_ordenesprod2_2000)
CREATE PROCEDURE [proc_ordenesprod2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [ordenesprod2_2000]
    WHERE [id] = @Id
END
GO

-- proc_ordenesprodt1_2000LoadAll: LoadAll of ordenesprodt1_2000 (_ordenesprodt1_2000)
CREATE PROCEDURE [proc_ordenesprodt1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [tipoorden], [nit], [mes], [FECHACREACION], [fecha], [fechaentrega], [referencia], [BODEGA], [anulado], [espera], [valor], [CLAVEUSUARIO], [OBSERVACIONES], [SITIOENT], [ZONA], [consumotela], [metrosutilizados], [campana], [ordencompra], [t1codigo], [t1consumo], [t2codigo], [t2consumo], [t3codigo], [t3consumo], [t4codigo], [t4consumo], [t5codigo], [t5consumo], [t6codigo], [t6consumo]
    FROM [ordenesprodt1_2000]
END
GO

-- proc_ordenesprodt1_2000LoadByPrimaryKey: LoadByPrimaryKey of ordenesprodt1_2000 (_ordenesprodt1_2000)
CREATE PROCEDURE [proc_ordenesprodt1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [tipoorden], [nit], [mes], [FECHACREACION], [fecha], [fechaentrega], [referencia], [BODEGA], [anulado], [espera], [valor], [CLAVEUSUARIO], [OBSERVACIONES], [SITIOENT], [ZONA], [consumotela], [metrosutilizados], [campana], [ordencompra], [t1codigo], [t1consumo], [t2codigo], [t2consumo], [t3codigo], [t3consumo], [t4codigo], [t4consumo], [t5codigo], [t5consumo], [t6codigo], [t6consumo]
    FROM [ordenesprodt1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_ordenesprodt1_2000Insert: Insert of ordenesprodt1_2000 (_ordenesprodt1_2000)
CREATE PROCEDURE [proc_ordenesprodt1_2000Insert]
(
    @Numero char(12),
    @Tipoorden varchar(3),
    @Nit char(20),
    @Mes char(6),
    @FECHACREACION datetime,
    @Fecha datetime,
    @Fechaentrega datetime,
    @Referencia varchar(20),
    @BODEGA char(3),
    @Anulado int,
    @Espera int,
    @Valor decimal(18,2),
    @CLAVEUSUARIO char(8),
    @OBSERVACIONES varchar(4000),
    @SITIOENT char(30),
    @ZONA char(3),
    @Consumotela decimal(18,2),
    @Metrosutilizados decimal(18,2),
    @Campana varchar(4000),
    @Ordencompra varchar(4000),
    @T1codigo varchar(20),
    @T1consumo decimal(18,2),
    @T2codigo varchar(20),
    @T2consumo decimal(18,2),
    @T3codigo varchar(20),
    @T3consumo decimal(18,2),
    @T4codigo varchar(20),
    @T4consumo decimal(18,2),
    @T5codigo varchar(20),
    @T5consumo decimal(18,2),
    @T6codigo varchar(20),
    @T6consumo decimal(18,2)
)
AS
BEGIN
    INSERT INTO [ordenesprodt1_2000] ([numero], [tipoorden], [nit], [mes], [FECHACREACION], [fecha], [fechaentrega], [referencia], [BODEGA], [anulado], [espera], [valor], [CLAVEUSUARIO], [OBSERVACIONES], [SITIOENT], [ZONA], [consumotela], [metrosutilizados], [campana], [ordencompra], [t1codigo], [t1consumo], [t2codigo], [t2consumo], [t3codigo], [t3consumo], [t4codigo], [t4consumo], [t5codigo], [t5consumo], [t6codigo], [t6consumo])
    VALUES (@Numero, @Tipoorden, @Nit, @Mes, @FECHACREACION, @Fecha, @Fechaentrega, @Referencia, @BODEGA, @Anulado, @Espera, @Valor, @CLAVEUSUARIO, @OBSERVACIONES, @SITIOENT, @ZONA, @Consumotela, @Metrosutilizados, @Campana, @Ordencompra, @T1codigo, @T1consumo, @T2codigo, @T2consumo, @T3codigo, @T3consumo, @T4codigo, @T4consumo, @T5codigo, @T5consumo, @T6codigo, @T6consumo)
END
GO

-- proc_ordenesprodt1_2000Update: Update of ordenesprodt1_2000 (_ordenesprodt1_2000)
CREATE PROCEDURE [proc_ordenesprodt1_2000Update]
(
    @Numero char(12),
    @Tipoorden varchar(3),
    @Nit char(20),
    @Mes char(6),
    @FECHACREACION datetime,
    @Fecha datetime,
    @Fechaentrega datetime,
    @Referencia varchar(20),
    @BODEGA char(3),
    @Anulado int,
    @Espera int,
    @Valor decimal(18,2),
    @CLAVEUSUARIO char(8),
    @OBSERVACIONES varchar(4000),
    @SITIOENT char(30),
    @ZONA char(3),
    @Consumotela decimal(18,2),
    @Metrosutilizados decimal(18,2),
    @Campana varchar(4000),
    @Ordencompra varchar(4000),
    @T1codigo varchar(20),
    @T1consumo decimal(18,2),
    @T2codigo varchar(20),
    @T2consumo decimal(18,2),
    @T3codigo varchar(20),
    @T3consumo decimal(18,2),
    @T4codigo varchar(20),
    @T4consumo decimal(18,2),
    @T5codigo varchar(20),
    @T5consumo decimal(18,2),
    @T6codigo varchar(20),
    @T6consumo decimal(18,2)
)
AS
BEGIN
    UPDATE [ordenesprodt1_2000]
    SET [tipoorden] = @Tipoorden,
        [nit] = @Nit,
        [mes] = @Mes,
        [FECHACREACION] = @FECHACREACION,
        [fecha] = @Fecha,
        [fechaentrega] = @Fechaentrega,
        [referencia] = @Referencia,
        [BODEGA] = @BODEGA,
        [anulado] = @Anulado,
        [espera] = @Espera,
        [valor] = @Valor,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [OBSERVACIONES] = @OBSERVACIONES,
        [SITIOENT] = @SITIOENT,
        [ZONA] = @ZONA,
        [consumotela] = @Consumotela,
        [metrosutilizados] = @Metrosutilizados,
        [campana] = @Campana,
        [ordencompra] = @Ordencompra,
        [t1codigo] = @T1codigo,
        [t1consumo] = @T1consumo,
        [t2codigo] = @T2codigo,
        [t2consumo] = @T2consumo,
        [t3codigo] = @T3codigo,
        [t3consumo] = @T3consumo,
        [t4codigo] = @T4codigo,
        [t4consumo] = @T4consumo,
        [t5codigo] = @T5codigo,
        [t5consumo] = @T5consumo,
        [t6codigo] = @T6codigo,
        [t6consumo] = @T6consumo
    WHERE [numero] = @Numero
END
GO

-- proc_ordenesprodt1_2000Delete: Delete of ordenesprodt1_2000 (_ordenesprodt1_2000)
CREATE PROCEDURE [proc_ordenesprodt1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [ordenesprodt1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_ordenesprodt2_2000LoadAll: LoadAll of ordenesprodt2_2000 (_ordenesprodt2_2000)
CREATE PROCEDURE [proc_ordenesprodt2_2000LoadAll]
AS
BEGIN
    SELECT [numero], [id], [asignacion], [referencia], [descripcion], [cantidad], [UNIDADMEDIDA], [lote], [rollo], [consumo], [consumosubtotal], [valor], [subtotal], [anulado], [ccostos], [ENSAMBLADO]
    FROM [ordenesprodt2_2000]
END
GO

-- proc_ordenesprodt2_2000LoadByPrimaryKey: LoadByPrimaryKey of ordenesprodt2_2000 (_ordenesprodt2_2000)
CREATE PROCEDURE [proc_ordenesprodt2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [numero], [id], [asignacion], [referencia], [descripcion], [cantidad], [UNIDADMEDIDA], [lote], [rollo], [consumo], [consumosubtotal], [valor], [subtotal], [anulado], [ccostos], [ENSAMBLADO]
    FROM [ordenesprodt2_2000]
    WHERE [id] = @Id
END
GO

-- proc_ordenesprodt2_2000Insert: Insert of ordenesprodt2_2000 (_ordenesprodt2_2000)
CREATE PROCEDURE [proc_ordenesprodt2_2000Insert]
(
    @Numero char(12),
    @Id int OUTPUT,
    @Asignacion varchar(3),
    @Referencia varchar(50),
    @Descripcion varchar(1000),
    @Cantidad decimal(18,2),
    @UNIDADMEDIDA char(15),
    @Lote varchar(20),
    @Rollo varchar(4000),
    @Consumo decimal(18,2),
    @Consumosubtotal decimal(18,2),
    @Valor decimal(18,2),
    @Subtotal decimal(18,2),
    @Anulado int,
    @Ccostos char(20),
    @ENSAMBLADO int
)
AS
BEGIN
    INSERT INTO [ordenesprodt2_2000] ([numero], [asignacion], [referencia], [descripcion], [cantidad], [UNIDADMEDIDA], [lote], [rollo], [consumo], [consumosubtotal], [valor], [subtotal], [anulado], [ccostos], [ENSAMBLADO])
    VALUES (@Numero, @Asignacion, @Referencia, @Descripcion, @Cantidad, @UNIDADMEDIDA, @Lote, @Rollo, @Consumo, @Consumosubtotal, @Valor, @Subtotal, @Anulado, @Ccostos, @ENSAMBLADO)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_ordenesprodt2_2000Update: Update of ordenesprodt2_2000 (_ordenesprodt2_2000)
CREATE PROCEDURE [proc_ordenesprodt2_2000Update]
(
    @Numero char(12),
    @Id int,
    @Asignacion varchar(3),
    @Referencia varchar(50),
    @Descripcion varchar(1000),
    @Cantidad decimal(18,2),
    @UNIDADMEDIDA char(15),
    @Lote varchar(20),
    @Rollo varchar(4000),
    @Consumo decimal(18,2),
    @Consumosubtotal decimal(18,2),
    @Valor decimal(18,2),
    @Subtotal decimal(18,2),
    @Anulado int,
    @Ccostos char(20),
    @ENSAMBLADO int
)
AS
BEGIN
    UPDATE [ordenesprodt2_2000]
    SET [numero] = @Numero,
        [asignacion] = @Asignacion,
        [referencia] = @Referencia,
        [descripcion] = @Descripcion,
        [cantidad] = @Cantidad,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [lote] = @Lote,
        [rollo] = @Rollo,
        [consumo] = @Consumo,
        [consumosubtotal] = @Consumosubtotal,
        [valor] = @Valor,
        [subtotal] = @Subtotal,
        [anulado] = @Anulado,
        [ccostos] = @Ccostos,
        [ENSAMBLADO] = @ENSAMBLADO
    WHERE [id] = @Id
END
GO

-- proc_ordenesprodt2_2000Delete: Delete of ordenesprodt2_2000 (_ordenesprodt2_2000)
CREATE PROCEDURE [proc_ordenesprodt2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [ordenesprodt2_2000]
    WHERE [id] = @Id
END
GO

-- proc_OrdenProduccionEnsambleLoadAll: LoadAll of OrdenProduccionEnsamble (_OrdenProduccionEnsamble)
CREATE PROCEDURE [proc_OrdenProduccionEnsambleLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Cliente], [Fecha], [Unidades], [NumeroOrden], [Referencia], [Mrp], [UnidadesDespachadas], [UnidadesFaltantes], [LoteCable], [LotePolicarbonato], [LoteLaton], [Descripcion], [Elemento], [Caracteristica], [VerificarEncaje], [VerificarLargo], [VerificarColor], [VerificarFijacion], [Observaciones], [FechaEntrega], [Reviso], [Aprobo], [Despachado]
    FROM [OrdenProduccionEnsamble]
END
GO

-- proc_OrdenProduccionEnsambleLoadByPrimaryKey: LoadByPrimaryKey of OrdenProduccionEnsamble (_OrdenProduccionEnsamble)
CREATE PROCEDURE [proc_OrdenProduccionEnsambleLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Cliente], [Fecha], [Unidades], [NumeroOrden], [Referencia], [Mrp], [UnidadesDespachadas], [UnidadesFaltantes], [LoteCable], [LotePolicarbonato], [LoteLaton], [Descripcion], [Elemento], [Caracteristica], [VerificarEncaje], [VerificarLargo], [VerificarColor], [VerificarFijacion], [Observaciones], [FechaEntrega], [Reviso], [Aprobo], [Despachado]
    FROM [OrdenProduccionEnsamble]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_OrdenProduccionEnsambleInsert: Insert of OrdenProduccionEnsamble (_OrdenProduccionEnsamble)
CREATE PROCEDURE [proc_OrdenProduccionEnsambleInsert]
(
    @Consecutivo int OUTPUT,
    @Cliente varchar(20),
    @Fecha datetime,
    @Unidades decimal(18,2),
    @NumeroOrden varchar(20),
    @Referencia varchar(20),
    @Mrp varchar(4000),
    @UnidadesDespachadas decimal(18,2),
    @UnidadesFaltantes decimal(18,2),
    @LoteCable datetime,
    @LotePolicarbonato datetime,
    @LoteLaton datetime,
    @Descripcion varchar(4000),
    @Elemento varchar(4000),
    @Caracteristica varchar(4000),
    @VerificarEncaje varchar(20),
    @VerificarLargo varchar(20),
    @VerificarColor varchar(20),
    @VerificarFijacion varchar(20),
    @Observaciones varchar(4000),
    @FechaEntrega varchar(20),
    @Reviso varchar(20),
    @Aprobo varchar(20),
    @Despachado varchar(20)
)
AS
BEGIN
    INSERT INTO [OrdenProduccionEnsamble] ([Cliente], [Fecha], [Unidades], [NumeroOrden], [Referencia], [Mrp], [UnidadesDespachadas], [UnidadesFaltantes], [LoteCable], [LotePolicarbonato], [LoteLaton], [Descripcion], [Elemento], [Caracteristica], [VerificarEncaje], [VerificarLargo], [VerificarColor], [VerificarFijacion], [Observaciones], [FechaEntrega], [Reviso], [Aprobo], [Despachado])
    VALUES (@Cliente, @Fecha, @Unidades, @NumeroOrden, @Referencia, @Mrp, @UnidadesDespachadas, @UnidadesFaltantes, @LoteCable, @LotePolicarbonato, @LoteLaton, @Descripcion, @Elemento, @Caracteristica, @VerificarEncaje, @VerificarLargo, @VerificarColor, @VerificarFijacion, @Observaciones, @FechaEntrega, @Reviso, @Aprobo, @Despachado)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_OrdenProduccionEnsambleUpdate: Update of OrdenProduccionEnsamble (_OrdenProduccionEnsamble)
CREATE PROCEDURE [proc_OrdenProduccionEnsambleUpdate]
(
    @Consecutivo int,
    @Cliente varchar(20),
    @Fecha datetime,
    @Unidades decimal(18,2),
    @NumeroOrden varchar(20),
    @Referencia varchar(20),
    @Mrp varchar(4000),
    @UnidadesDespachadas decimal(18,2),
    @UnidadesFaltantes decimal(18,2),
    @LoteCable datetime,
    @LotePolicarbonato datetime,
    @LoteLaton datetime,
    @Descripcion varchar(4000),
    @Elemento varchar(4000),
    @Caracteristica varchar(4000),
    @VerificarEncaje varchar(20),
    @VerificarLargo varchar(20),
    @VerificarColor varchar(20),
    @VerificarFijacion varchar(20),
    @Observaciones varchar(4000),
    @FechaEntrega varchar(20),
    @Reviso varchar(20),
    @Aprobo varchar(20),
    @Despachado varchar(20)
)
AS
BEGIN
    UPDATE [OrdenProduccionEnsamble]
    SET [Cliente] = @Cliente,
        [Fecha] = @Fecha,
        [Unidades] = @Unidades,
        [NumeroOrden] = @NumeroOrden,
        [Referencia] = @Referencia,
        [Mrp] = @Mrp,
        [UnidadesDespachadas] = @UnidadesDespachadas,
        [UnidadesFaltantes] = @UnidadesFaltantes,
        [LoteCable] = @LoteCable,
        [LotePolicarbonato] = @LotePolicarbonato,
        [LoteLaton] = @LoteLaton,
        [Descripcion] = @Descripcion,
        [Elemento] = @Elemento,
        [Caracteristica] = @Caracteristica,
        [VerificarEncaje] = @VerificarEncaje,
        [VerificarLargo] = @VerificarLargo,
        [VerificarColor] = @VerificarColor,
        [VerificarFijacion] = @VerificarFijacion,
        [Observaciones] = @Observaciones,
        [FechaEntrega] = @FechaEntrega,
        [Reviso] = @Reviso,
        [Aprobo] = @Aprobo,
        [Despachado] = @Despachado
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_OrdenProduccionEnsambleDelete: Delete of OrdenProduccionEnsamble (_OrdenProduccionEnsamble)
CREATE PROCEDURE [proc_OrdenProduccionEnsambleDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [OrdenProduccionEnsamble]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_OrdenProduccionInyeccionLoadAll: LoadAll of OrdenProduccionInyeccion (_OrdenProduccionInyeccion)
CREATE PROCEDURE [proc_OrdenProduccionInyeccionLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Ejecuta], [Aprobo], [Referencia], [FechaEntregada], [FechaDespachada], [Tipo], [CantidadProgramada], [LotePolicarbonato], [UnidadesFaltantes], [UnidadesDespachadas]
    FROM [OrdenProduccionInyeccion]
END
GO

-- proc_OrdenProduccionInyeccionLoadByPrimaryKey: LoadByPrimaryKey of OrdenProduccionInyeccion (_OrdenProduccionInyeccion)
CREATE PROCEDURE [proc_OrdenProduccionInyeccionLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Ejecuta], [Aprobo], [Referencia], [FechaEntregada], [FechaDespachada], [Tipo], [CantidadProgramada], [LotePolicarbonato], [UnidadesFaltantes], [UnidadesDespachadas]
    FROM [OrdenProduccionInyeccion]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_OrdenProduccionInyeccionInsert: Insert of OrdenProduccionInyeccion (_OrdenProduccionInyeccion)
CREATE PROCEDURE [proc_OrdenProduccionInyeccionInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime,
    @Ejecuta varchar(20),
    @Aprobo varchar(20),
    @Referencia varchar(20),
    @FechaEntregada datetime,
    @FechaDespachada datetime,
    @Tipo varchar(20),
    @CantidadProgramada decimal(18,2),
    @LotePolicarbonato varchar(20),
    @UnidadesFaltantes decimal(18,2),
    @UnidadesDespachadas decimal(18,2)
)
AS
BEGIN
    INSERT INTO [OrdenProduccionInyeccion] ([Fecha], [Ejecuta], [Aprobo], [Referencia], [FechaEntregada], [FechaDespachada], [Tipo], [CantidadProgramada], [LotePolicarbonato], [UnidadesFaltantes], [UnidadesDespachadas])
    VALUES (@Fecha, @Ejecuta, @Aprobo, @Referencia, @FechaEntregada, @FechaDespachada, @Tipo, @CantidadProgramada, @LotePolicarbonato, @UnidadesFaltantes, @UnidadesDespachadas)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_OrdenProduccionInyeccionUpdate: Update of OrdenProduccionInyeccion (_OrdenProduccionInyeccion)
CREATE PROCEDURE [proc_OrdenProduccionInyeccionUpdate]
(
    @Consecutivo int,
    @Fecha datetime,
    @Ejecuta varchar(20),
    @Aprobo varchar(20),
    @Referencia varchar(20),
    @FechaEntregada datetime,
    @FechaDespachada datetime,
    @Tipo varchar(20),
    @CantidadProgramada decimal(18,2),
    @LotePolicarbonato varchar(20),
    @UnidadesFaltantes decimal(18,2),
    @UnidadesDespachadas decimal(18,2)
)
AS
BEGIN
    UPDATE [OrdenProduccionInyeccion]
    SET [Fecha] = @Fecha,
        [Ejecuta] = @Ejecuta,
        [Aprobo] = @Aprobo,
        [Referencia] = @Referencia,
        [FechaEntregada] = @FechaEntregada,
        [FechaDespachada] = @FechaDespachada,
        [Tipo] = @Tipo,
        [CantidadProgramada] = @CantidadProgramada,
        [LotePolicarbonato] = @LotePolicarbonato,
        [UnidadesFaltantes] = @UnidadesFaltantes,
        [UnidadesDespachadas] = @UnidadesDespachadas
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_OrdenProduccionInyeccionDelete: Delete of OrdenProduccionInyeccion (_OrdenProduccionInyeccion)
CREATE PROCEDURE [proc_OrdenProduccionInyeccionDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [OrdenProduccionInyeccion]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_pedidosc1_2000LoadAll: LoadAll of pedidosc1_2000 (_pedidosc1_2000)
CREATE PROCEDURE [proc_pedidosc1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [mes], [anulado], [factura], [fecha], [nit], [valor], [iva], [descuento], [FECHACREACION], [CLAVEUSUARIO], [DESDOS], [REQUISICION], [OBSERVACIONES], [ELABORADOPOR], [PUERTOEMB], [PUERTODES], [INCOTERM], [MONEDA], [FORMAPAGO], [BODEGA], [PLAZO], [TASACAMBIO], [ZONA], [nocartera]
    FROM [pedidosc1_2000]
END
GO

-- proc_pedidosc1_2000LoadByPrimaryKey: LoadByPrimaryKey of pedidosc1_2000 (_pedidosc1_2000)
CREATE PROCEDURE [proc_pedidosc1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [mes], [anulado], [factura], [fecha], [nit], [valor], [iva], [descuento], [FECHACREACION], [CLAVEUSUARIO], [DESDOS], [REQUISICION], [OBSERVACIONES], [ELABORADOPOR], [PUERTOEMB], [PUERTODES], [INCOTERM], [MONEDA], [FORMAPAGO], [BODEGA], [PLAZO], [TASACAMBIO], [ZONA], [nocartera]
    FROM [pedidosc1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_pedidosc1_2000Insert: Insert of pedidosc1_2000 (_pedidosc1_2000)
CREATE PROCEDURE [proc_pedidosc1_2000Insert]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Factura char(12),
    @Fecha datetime,
    @Nit char(20),
    @Valor decimal(18,2),
    @Iva decimal(18,2),
    @Descuento decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(20),
    @DESDOS decimal(18,2),
    @REQUISICION char(5),
    @OBSERVACIONES char(4000),
    @ELABORADOPOR char(20),
    @PUERTOEMB char(30),
    @PUERTODES char(60),
    @INCOTERM char(15),
    @MONEDA char(10),
    @FORMAPAGO char(30),
    @BODEGA char(3),
    @PLAZO decimal(18,2),
    @TASACAMBIO decimal(18,2),
    @ZONA char(3),
    @Nocartera int
)
AS
BEGIN
    INSERT INTO [pedidosc1_2000] ([numero], [mes], [anulado], [factura], [fecha], [nit], [valor], [iva], [descuento], [FECHACREACION], [CLAVEUSUARIO], [DESDOS], [REQUISICION], [OBSERVACIONES], [ELABORADOPOR], [PUERTOEMB], [PUERTODES], [INCOTERM], [MONEDA], [FORMAPAGO], [BODEGA], [PLAZO], [TASACAMBIO], [ZONA], [nocartera])
    VALUES (@Numero, @Mes, @Anulado, @Factura, @Fecha, @Nit, @Valor, @Iva, @Descuento, @FECHACREACION, @CLAVEUSUARIO, @DESDOS, @REQUISICION, @OBSERVACIONES, @ELABORADOPOR, @PUERTOEMB, @PUERTODES, @INCOTERM, @MONEDA, @FORMAPAGO, @BODEGA, @PLAZO, @TASACAMBIO, @ZONA, @Nocartera)
END
GO

-- proc_pedidosc1_2000Update: Update of pedidosc1_2000 (_pedidosc1_2000)
CREATE PROCEDURE [proc_pedidosc1_2000Update]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Factura char(12),
    @Fecha datetime,
    @Nit char(20),
    @Valor decimal(18,2),
    @Iva decimal(18,2),
    @Descuento decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(20),
    @DESDOS decimal(18,2),
    @REQUISICION char(5),
    @OBSERVACIONES char(4000),
    @ELABORADOPOR char(20),
    @PUERTOEMB char(30),
    @PUERTODES char(60),
    @INCOTERM char(15),
    @MONEDA char(10),
    @FORMAPAGO char(30),
    @BODEGA char(3),
    @PLAZO decimal(18,2),
    @TASACAMBIO decimal(18,2),
    @ZONA char(3),
    @Nocartera int
)
AS
BEGIN
    UPDATE [pedidosc1_2000]
    SET [mes] = @Mes,
        [anulado] = @Anulado,
        [factura] = @Factura,
        [fecha] = @Fecha,
        [nit] = @Nit,
        [valor] = @Valor,
        [iva] = @Iva,
        [descuento] = @Descuento,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [DESDOS] = @DESDOS,
        [REQUISICION] = @REQUISICION,
        [OBSERVACIONES] = @OBSERVACIONES,
        [ELABORADOPOR] = @ELABORADOPOR,
        [PUERTOEMB] = @PUERTOEMB,
        [PUERTODES] = @PUERTODES,
        [INCOTERM] = @INCOTERM,
        [MONEDA] = @MONEDA,
        [FORMAPAGO] = @FORMAPAGO,
        [BODEGA] = @BODEGA,
        [PLAZO] = @PLAZO,
        [TASACAMBIO] = @TASACAMBIO,
        [ZONA] = @ZONA,
        [nocartera] = @Nocartera
    WHERE [numero] = @Numero
END
GO

-- proc_pedidosc1_2000Delete: Delete of pedidosc1_2000 (_pedidosc1_2000)
CREATE PROCEDURE [proc_pedidosc1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [pedidosc1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_pedidosc2_2000LoadAll: LoadAll of pedidosc2_2000 (_pedidosc2_2000)
CREATE PROCEDURE [proc_pedidosc2_2000LoadAll]
AS
BEGIN
    SELECT [id], [numero], [referencia], [descripcion], [valor], [cantidad], [cantidad2], [cantidad3], [descuento], [tarifaiva], [anulado], [ccostos], [FECHAREQUERIDA], [DESPACHOS], [UNIDADMEDIDA], [DOLARES], [CODIGOPEDIDO], [ENSAMBLADO]
    FROM [pedidosc2_2000]
END
GO

-- proc_pedidosc2_2000LoadByPrimaryKey: LoadByPrimaryKey of pedidosc2_2000 (_pedidosc2_2000)
CREATE PROCEDURE [proc_pedidosc2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [id], [numero], [referencia], [descripcion], [valor], [cantidad], [cantidad2], [cantidad3], [descuento], [tarifaiva], [anulado], [ccostos], [FECHAREQUERIDA], [DESPACHOS], [UNIDADMEDIDA], [DOLARES], [CODIGOPEDIDO], [ENSAMBLADO]
    FROM [pedidosc2_2000]
    WHERE [id] = @Id
END
GO

-- proc_pedidosc2_2000Insert: Insert of pedidosc2_2000 (_pedidosc2_2000)
CREATE PROCEDURE [proc_pedidosc2_2000Insert]
(
    @Id int OUTPUT,
    @Numero char(12),
    @Referencia char(40),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Cantidad2 decimal(18,2),
    @Cantidad3 decimal(18,2),
    @Descuento decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Anulado int,
    @Ccostos varchar(20),
    @FECHAREQUERIDA datetime,
    @DESPACHOS char(3),
    @UNIDADMEDIDA char(15),
    @DOLARES decimal(18,2),
    @CODIGOPEDIDO char(15),
    @ENSAMBLADO int
)
AS
BEGIN
    INSERT INTO [pedidosc2_2000] ([numero], [referencia], [descripcion], [valor], [cantidad], [cantidad2], [cantidad3], [descuento], [tarifaiva], [anulado], [ccostos], [FECHAREQUERIDA], [DESPACHOS], [UNIDADMEDIDA], [DOLARES], [CODIGOPEDIDO], [ENSAMBLADO])
    VALUES (@Numero, @Referencia, @Descripcion, @Valor, @Cantidad, @Cantidad2, @Cantidad3, @Descuento, @Tarifaiva, @Anulado, @Ccostos, @FECHAREQUERIDA, @DESPACHOS, @UNIDADMEDIDA, @DOLARES, @CODIGOPEDIDO, @ENSAMBLADO)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_pedidosc2_2000Update: Update of pedidosc2_2000 (_pedidosc2_2000)
CREATE PROCEDURE [proc_pedidosc2_2000Update]
(
    @Id int,
    @Numero char(12),
    @Referencia char(40),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Cantidad2 decimal(18,2),
    @Cantidad3 decimal(18,2),
    @Descuento decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Anulado int,
    @Ccostos varchar(20),
    @FECHAREQUERIDA datetime,
    @DESPACHOS char(3),
    @UNIDADMEDIDA char(15),
    @DOLARES decimal(18,2),
    @CODIGOPEDIDO char(15),
    @ENSAMBLADO int
)
AS
BEGIN
    UPDATE [pedidosc2_2000]
    SET [numero] = @Numero,
        [referencia] = @Referencia,
        [descripcion] = @Descripcion,
        [valor] = @Valor,
        [cantidad] = @Cantidad,
        [cantidad2] = @Cantidad2,
        [cantidad3] = @Cantidad3,
        [descuento] = @Descuento,
        [tarifaiva] = @Tarifaiva,
        [anulado] = @Anulado,
        [ccostos] = @Ccostos,
        [FECHAREQUERIDA] = @FECHAREQUERIDA,
        [DESPACHOS] = @DESPACHOS,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [DOLARES] = @DOLARES,
        [CODIGOPEDIDO] = @CODIGOPEDIDO,
        [ENSAMBLADO] = @ENSAMBLADO
    WHERE [id] = @Id
END
GO

-- proc_pedidosc2_2000Delete: Delete of pedidosc2_2000 (_pedidosc2_2000)
CREATE PROCEDURE [proc_pedidosc2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [pedidosc2_2000]
    WHERE [id] = @Id
END
GO

-- proc_pedidosp1_2000LoadAll: LoadAll of pedidosp1_2000 (_pedidosp1_2000)
CREATE PROCEDURE [proc_pedidosp1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [mes], [anulado], [factura], [fecha], [nit], [valor], [iva], [descuento], [FECHACREACION], [CLAVEUSUARIO], [DESDOS], [REQUISICION], [OBSERVACIONES], [ELABORADOPOR], [PUERTOEMB], [PUERTODES], [INCOTERM], [MONEDA], [FORMAPAGO], [BODEGA], [PLAZO], [TASACAMBIO], [ZONA], [nocartera]
    FROM [pedidosp1_2000]
END
GO

-- proc_pedidosp1_2000LoadByPrimaryKey: LoadByPrimaryKey of pedidosp1_2000 (_pedidosp1_2000)
CREATE PROCEDURE [proc_pedidosp1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [mes], [anulado], [factura], [fecha], [nit], [valor], [iva], [descuento], [FECHACREACION], [CLAVEUSUARIO], [DESDOS], [REQUISICION], [OBSERVACIONES], [ELABORADOPOR], [PUERTOEMB], [PUERTODES], [INCOTERM], [MONEDA], [FORMAPAGO], [BODEGA], [PLAZO], [TASACAMBIO], [ZONA], [nocartera]
    FROM [pedidosp1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_pedidosp1_2000Insert: Insert of pedidosp1_2000 (_pedidosp1_2000)
CREATE PROCEDURE [proc_pedidosp1_2000Insert]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Factura char(12),
    @Fecha datetime,
    @Nit char(20),
    @Valor decimal(18,2),
    @Iva decimal(18,2),
    @Descuento decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(20),
    @DESDOS decimal(18,2),
    @REQUISICION char(5),
    @OBSERVACIONES char(4000),
    @ELABORADOPOR char(20),
    @PUERTOEMB char(30),
    @PUERTODES char(60),
    @INCOTERM char(15),
    @MONEDA char(10),
    @FORMAPAGO char(30),
    @BODEGA char(3),
    @PLAZO decimal(18,2),
    @TASACAMBIO decimal(18,2),
    @ZONA char(3),
    @Nocartera int
)
AS
BEGIN
    INSERT INTO [pedidosp1_2000] ([numero], [mes], [anulado], [factura], [fecha], [nit], [valor], [iva], [descuento], [FECHACREACION], [CLAVEUSUARIO], [DESDOS], [REQUISICION], [OBSERVACIONES], [ELABORADOPOR], [PUERTOEMB], [PUERTODES], [INCOTERM], [MONEDA], [FORMAPAGO], [BODEGA], [PLAZO], [TASACAMBIO], [ZONA], [nocartera])
    VALUES (@Numero, @Mes, @Anulado, @Factura, @Fecha, @Nit, @Valor, @Iva, @Descuento, @FECHACREACION, @CLAVEUSUARIO, @DESDOS, @REQUISICION, @OBSERVACIONES, @ELABORADOPOR, @PUERTOEMB, @PUERTODES, @INCOTERM, @MONEDA, @FORMAPAGO, @BODEGA, @PLAZO, @TASACAMBIO, @ZONA, @Nocartera)
END
GO

-- proc_pedidosp1_2000Update: Update of pedidosp1_2000 (_pedidosp1_2000)
CREATE PROCEDURE [proc_pedidosp1_2000Update]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Factura char(12),
    @Fecha datetime,
    @Nit char(20),
    @Valor decimal(18,2),
    @Iva decimal(18,2),
    @Descuento decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(20),
    @DESDOS decimal(18,2),
    @REQUISICION char(5),
    @OBSERVACIONES char(4000),
    @ELABORADOPOR char(20),
    @PUERTOEMB char(30),
    @PUERTODES char(60),
    @INCOTERM char(15),
    @MONEDA char(10),
    @FORMAPAGO char(30),
    @BODEGA char(3),
    @PLAZO decimal(18,2),
    @TASACAMBIO decimal(18,2),
    @ZONA char(3),
    @Nocartera int
)
AS
BEGIN
    UPDATE [pedidosp1_2000]
    SET [mes] = @Mes,
        [anulado] = @Anulado,
        [factura] = @Factura,
        [fecha] = @Fecha,
        [nit] = @Nit,
        [valor] = @Valor,
        [iva] = @Iva,
        [descuento] = @Descuento,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [DESDOS] = @DESDOS,
        [REQUISICION] = @REQUISICION,
        [OBSERVACIONES] = @OBSERVACIONES,
        [ELABORADOPOR] = @ELABORADOPOR,
        [PUERTOEMB] = @PUERTOEMB,
        [PUERTODES] = @PUERTODES,
        [INCOTERM] = @INCOTERM,
        [MONEDA] = @MONEDA,
        [FORMAPAGO] = @FORMAPAGO,
        [BODEGA] = @BODEGA,
        [PLAZO] = @PLAZO,
        [TASACAMBIO] = @TASACAMBIO,
        [ZONA] = @ZONA,
        [nocartera] = @Nocartera
    WHERE [numero] = @Numero
END
GO

-- proc_pedidosp1_2000Delete: Delete of pedidosp1_2000 (_pedidosp1_2000)
CREATE PROCEDURE [proc_pedidosp1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [pedidosp1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_pedidosp2_2000LoadAll: LoadAll of pedidosp2_2000 (_pedidosp2_2000)
CREATE PROCEDURE [proc_pedidosp2_2000LoadAll]
AS
BEGIN
    SELECT [id], [numero], [referencia], [descripcion], [valor], [cantidad], [cantidad2], [cantidad3], [descuento], [tarifaiva], [anulado], [ccostos], [FECHAREQUERIDA], [DESPACHOS], [UNIDADMEDIDA], [DOLARES], [CODIGOPEDIDO], [ENSAMBLADO]
    FROM [pedidosp2_2000]
END
GO

-- proc_pedidosp2_2000LoadByPrimaryKey: LoadByPrimaryKey of pedidosp2_2000 (_pedidosp2_2000)
CREATE PROCEDURE [proc_pedidosp2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [id], [numero], [referencia], [descripcion], [valor], [cantidad], [cantidad2], [cantidad3], [descuento], [tarifaiva], [anulado], [ccostos], [FECHAREQUERIDA], [DESPACHOS], [UNIDADMEDIDA], [DOLARES], [CODIGOPEDIDO], [ENSAMBLADO]
    FROM [pedidosp2_2000]
    WHERE [id] = @Id
END
GO

-- proc_pedidosp2_2000Insert: Insert of pedidosp2_2000 (_pedidosp2_2000)
CREATE PROCEDURE [proc_pedidosp2_2000Insert]
(
    @Id int OUTPUT,
    @Numero char(12),
    @Referencia char(40),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Cantidad2 decimal(18,2),
    @Cantidad3 decimal(18,2),
    @Descuento decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Anulado int,
    @Ccostos varchar(20),
    @FECHAREQUERIDA datetime,
    @DESPACHOS char(3),
    @UNIDADMEDIDA char(15),
    @DOLARES decimal(18,2),
    @CODIGOPEDIDO char(15),
    @ENSAMBLADO int
)
AS
BEGIN
    INSERT INTO [pedidosp2_2000] ([numero], [referencia], [descripcion], [valor], [cantidad], [cantidad2], [cantidad3], [descuento], [tarifaiva], [anulado], [ccostos], [FECHAREQUERIDA], [DESPACHOS], [UNIDADMEDIDA], [DOLARES], [CODIGOPEDIDO], [ENSAMBLADO])
    VALUES (@Numero, @Referencia, @Descripcion, @Valor, @Cantidad, @Cantidad2, @Cantidad3, @Descuento, @Tarifaiva, @Anulado, @Ccostos, @FECHAREQUERIDA, @DESPACHOS, @UNIDADMEDIDA, @DOLARES, @CODIGOPEDIDO, @ENSAMBLADO)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_pedidosp2_2000Update: Update of pedidosp2_2000 (_pedidosp2_2000)
CREATE PROCEDURE [proc_pedidosp2_2000Update]
(
    @Id int,
    @Numero char(12),
    @Referencia char(40),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Cantidad2 decimal(18,2),
    @Cantidad3 decimal(18,2),
    @Descuento decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Anulado int,
    @Ccostos varchar(20),
    @FECHAREQUERIDA datetime,
    @DESPACHOS char(3),
    @UNIDADMEDIDA char(15),
    @DOLARES decimal(18,2),
    @CODIGOPEDIDO char(15),
    @ENSAMBLADO int
)
AS
BEGIN
    UPDATE [pedidosp2_2000]
    SET [numero] = @Numero,
        [referencia] = @Referencia,
        [descripcion] = @Descripcion,
        [valor] = @Valor,
        [cantidad] = @Cantidad,
        [cantidad2] = @Cantidad2,
        [cantidad3] = @Cantidad3,
        [descuento] = @Descuento,
        [tarifaiva] = @Tarifaiva,
        [anulado] = @Anulado,
        [ccostos] = @Ccostos,
        [FECHAREQUERIDA] = @FECHAREQUERIDA,
        [DESPACHOS] = @DESPACHOS,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [DOLARES] = @DOLARES,
        [CODIGOPEDIDO] = @CODIGOPEDIDO,
        [ENSAMBLADO] = @ENSAMBLADO
    WHERE [id] = @Id
END
GO

-- proc_pedidosp2_2000Delete: Delete of pedidosp2_2000 (_pedidosp2_2000)
CREATE PROCEDURE [proc_pedidosp2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [pedidosp2_2000]
    WHERE [id] = @Id
END
GO

-- proc_PeticionesQuejasReclamosLoadAll: LoadAll of PeticionesQuejasReclamos (_PeticionesQuejasReclamos)
CREATE PROCEDURE [proc_PeticionesQuejasReclamosLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha]
    FROM [PeticionesQuejasReclamos]
END
GO

-- proc_PeticionesQuejasReclamosLoadByPrimaryKey: LoadByPrimaryKey of PeticionesQuejasReclamos (_PeticionesQuejasReclamos)
CREATE PROCEDURE [proc_PeticionesQuejasReclamosLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha]
    FROM [PeticionesQuejasReclamos]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_PeticionesQuejasReclamosInsert: Insert of PeticionesQuejasReclamos (_PeticionesQuejasReclamos)
CREATE PROCEDURE [proc_PeticionesQuejasReclamosInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime
)
AS
BEGIN
    INSERT INTO [PeticionesQuejasReclamos] ([Fecha])
    VALUES (@Fecha)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_PeticionesQuejasReclamosUpdate: Update of PeticionesQuejasReclamos (_PeticionesQuejasReclamos)
CREATE PROCEDURE [proc_PeticionesQuejasReclamosUpdate]
(
    @Consecutivo int,
    @Fecha datetime
)
AS
BEGIN
    UPDATE [PeticionesQuejasReclamos]
    SET [Fecha] = @Fecha
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_PeticionesQuejasReclamosDelete: Delete of PeticionesQuejasReclamos (_PeticionesQuejasReclamos)
CREATE PROCEDURE [proc_PeticionesQuejasReclamosDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [PeticionesQuejasReclamos]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_pgastos1_2000LoadAll: LoadAll of pgastos1_2000 (_pgastos1_2000)
CREATE PROCEDURE [proc_pgastos1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [mes], [anulado], [fecha], [nit], [vencimiento], [factura], [cuentacontable], [valor], [espera], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA]
    FROM [pgastos1_2000]
END
GO

-- proc_pgastos1_2000LoadByPrimaryKey: LoadByPrimaryKey of pgastos1_2000 (_pgastos1_2000)
CREATE PROCEDURE [proc_pgastos1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [mes], [anulado], [fecha], [nit], [vencimiento], [factura], [cuentacontable], [valor], [espera], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA]
    FROM [pgastos1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_pgastos1_2000Insert: Insert of pgastos1_2000 (_pgastos1_2000)
CREATE PROCEDURE [proc_pgastos1_2000Insert]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Fecha datetime,
    @Nit char(20),
    @Vencimiento datetime,
    @Factura varchar(12),
    @Cuentacontable varchar(20),
    @Valor decimal(18,2),
    @Espera int,
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    INSERT INTO [pgastos1_2000] ([numero], [mes], [anulado], [fecha], [nit], [vencimiento], [factura], [cuentacontable], [valor], [espera], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA])
    VALUES (@Numero, @Mes, @Anulado, @Fecha, @Nit, @Vencimiento, @Factura, @Cuentacontable, @Valor, @Espera, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @NUM_DOC_ESPERA, @ZONA)
END
GO

-- proc_pgastos1_2000Update: Update of pgastos1_2000 (_pgastos1_2000)
CREATE PROCEDURE [proc_pgastos1_2000Update]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Fecha datetime,
    @Nit char(20),
    @Vencimiento datetime,
    @Factura varchar(12),
    @Cuentacontable varchar(20),
    @Valor decimal(18,2),
    @Espera int,
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    UPDATE [pgastos1_2000]
    SET [mes] = @Mes,
        [anulado] = @Anulado,
        [fecha] = @Fecha,
        [nit] = @Nit,
        [vencimiento] = @Vencimiento,
        [factura] = @Factura,
        [cuentacontable] = @Cuentacontable,
        [valor] = @Valor,
        [espera] = @Espera,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA
    WHERE [numero] = @Numero
END
GO

-- proc_pgastos1_2000Delete: Delete of pgastos1_2000 (_pgastos1_2000)
CREATE PROCEDURE [proc_pgastos1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [pgastos1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_pgastos2_2000LoadAll: LoadAll of pgastos2_2000 (_pgastos2_2000)
CREATE PROCEDURE [proc_pgastos2_2000LoadAll]
AS
BEGIN
    SELECT [id], [numero], [anulado], [cuentacontable], [descripcion], [valor], [naturaleza], [ccostos], [NIT]
    FROM [pgastos2_2000]
END
GO

-- proc_pgastos2_2000LoadByPrimaryKey: LoadByPrimaryKey of pgastos2_2000 (_pgastos2_2000)
CREATE PROCEDURE [proc_pgastos2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [id], [numero], [anulado], [cuentacontable], [descripcion], [valor], [naturaleza], [ccostos], [NIT]
    FROM [pgastos2_2000]
    WHERE [id] = @Id
END
GO

-- proc_pgastos2_2000Insert: Insert of pgastos2_2000 (_pgastos2_2000)
CREATE PROCEDURE [proc_pgastos2_2000Insert]
(
    @Id int OUTPUT,
    @Numero char(12),
    @Anulado int,
    @Cuentacontable varchar(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Naturaleza int,
    @Ccostos varchar(20),
    @NIT char(20)
)
AS
BEGIN
    INSERT INTO [pgastos2_2000] ([numero], [anulado], [cuentacontable], [descripcion], [valor], [naturaleza], [ccostos], [NIT])
    VALUES (@Numero, @Anulado, @Cuentacontable, @Descripcion, @Valor, @Naturaleza, @Ccostos, @NIT)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_pgastos2_2000Update: Update of pgastos2_2000 (_pgastos2_2000)
CREATE PROCEDURE [proc_pgastos2_2000Update]
(
    @Id int,
    @Numero char(12),
    @Anulado int,
    @Cuentacontable varchar(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Naturaleza int,
    @Ccostos varchar(20),
    @NIT char(20)
)
AS
BEGIN
    UPDATE [pgastos2_2000]
    SET [numero] = @Numero,
        [anulado] = @Anulado,
        [cuentacontable] = @Cuentacontable,
        [descripcion] = @Descripcion,
        [valor] = @Valor,
        [naturaleza] = @Naturaleza,
        [ccostos] = @Ccostos,
        [NIT] = @NIT
    WHERE [id] = @Id
END
GO

-- proc_pgastos2_2000Delete: Delete of pgastos2_2000 (_pgastos2_2000)
CREATE PROCEDURE [proc_pgastos2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [pgastos2_2000]
    WHERE [id] = @Id
END
GO

-- proc_PlanCreditoLoadAll: LoadAll of PlanCredito (_PlanCredito)
CREATE PROCEDURE [proc_PlanCreditoLoadAll]
AS
BEGIN
    SELECT [Numero], [Fecha], [Factura], [Valor], [Nit], [FormaPago], [Meses], [Dias], [NumeroCuotas], [CuotaInicial], [Interes], [InteresMora], [ConfiguracionCredito]
    FROM [PlanCredito]
END
GO

-- proc_PlanCreditoLoadByPrimaryKey: LoadByPrimaryKey of PlanCredito (_PlanCredito)
CREATE PROCEDURE [proc_PlanCreditoLoadByPrimaryKey]
(
    @Numero varchar(20)
)
AS
BEGIN
    SELECT [Numero], [Fecha], [Factura], [Valor], [Nit], [FormaPago], [Meses], [Dias], [NumeroCuotas], [CuotaInicial], [Interes], [InteresMora], [ConfiguracionCredito]
    FROM [PlanCredito]
    WHERE [Numero] = @Numero
END
GO

-- proc_PlanCreditoInsert: Insert of PlanCredito (_PlanCredito)
CREATE PROCEDURE [proc_PlanCreditoInsert]
(
    @Numero varchar(20),
    @Fecha datetime,
    @Factura varchar(20),
    @Valor decimal(18,2),
    @Nit varchar(20),
    @FormaPago varchar(2),
    @Meses decimal(18,2),
    @Dias int,
    @NumeroCuotas int,
    @CuotaInicial decimal(18,2),
    @Interes decimal(18,2),
    @InteresMora decimal(18,2),
    @ConfiguracionCredito varchar(2)
)
AS
BEGIN
    INSERT INTO [PlanCredito] ([Numero], [Fecha], [Factura], [Valor], [Nit], [FormaPago], [Meses], [Dias], [NumeroCuotas], [CuotaInicial], [Interes], [InteresMora], [ConfiguracionCredito])
    VALUES (@Numero, @Fecha, @Factura, @Valor, @Nit, @FormaPago, @Meses, @Dias, @NumeroCuotas, @CuotaInicial, @Interes, @InteresMora, @ConfiguracionCredito)
END
GO

-- proc_PlanCreditoUpdate: Update of PlanCredito (_PlanCredito)
CREATE PROCEDURE [proc_PlanCreditoUpdate]
(
    @Numero varchar(20),
    @Fecha datetime,
    @Factura varchar(20),
    @Valor decimal(18,2),
    @Nit varchar(20),
    @FormaPago varchar(2),
    @Meses decimal(18,2),
    @Dias int,
    @NumeroCuotas int,
    @CuotaInicial decimal(18,2),
    @Interes decimal(18,2),
    @InteresMora decimal(18,2),
    @ConfiguracionCredito varchar(2)
)
AS
BEGIN
    UPDATE [PlanCredito]
    SET [Fecha] = @Fecha,
        [Factura] = @Factura,
        [Valor] = @Valor,
        [Nit] = @Nit,
        [FormaPago] = @FormaPago,
        [Meses] = @Meses,
        [Dias] = @Dias,
        [NumeroCuotas] = @NumeroCuotas,
        [CuotaInicial] = @CuotaInicial,
        [Interes] = @Interes,
        [InteresMora] = @InteresMora,
        [ConfiguracionCredito] = @ConfiguracionCredito
    WHERE [Numero] = @Numero
END
GO

-- proc_PlanCreditoDelete: Delete of PlanCredito (_PlanCredito)
CREATE PROCEDURE [proc_PlanCreditoDelete]
(
    @Numero varchar(20)
)
AS
BEGIN
    DELETE FROM [PlanCredito]
    WHERE [Numero] = @Numero
END
GO

-- proc_PlanillaControlFotoCeldaLoadAll: LoadAll of PlanillaControlFotoCelda (_PlanillaControlFotoCelda)
CREATE PROCEDURE [proc_PlanillaControlFotoCeldaLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha]
    FROM [PlanillaControlFotoCelda]
END
GO

-- proc_PlanillaControlFotoCeldaLoadByPrimaryKey: LoadByPrimaryKey of PlanillaControlFotoCelda (_PlanillaControlFotoCelda)
CREATE PROCEDURE [proc_PlanillaControlFotoCeldaLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha]
    FROM [PlanillaControlFotoCelda]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_PlanillaControlFotoCeldaInsert: Insert of PlanillaControlFotoCelda (_PlanillaControlFotoCelda)
CREATE PROCEDURE [proc_PlanillaControlFotoCeldaInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime
)
AS
BEGIN
    INSERT INTO [PlanillaControlFotoCelda] ([Fecha])
    VALUES (@Fecha)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_PlanillaControlFotoCeldaUpdate: Update of PlanillaControlFotoCelda (_PlanillaControlFotoCelda)
CREATE PROCEDURE [proc_PlanillaControlFotoCeldaUpdate]
(
    @Consecutivo int,
    @Fecha datetime
)
AS
BEGIN
    UPDATE [PlanillaControlFotoCelda]
    SET [Fecha] = @Fecha
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_PlanillaControlFotoCeldaDelete: Delete of PlanillaControlFotoCelda (_PlanillaControlFotoCelda)
CREATE PROCEDURE [proc_PlanillaControlFotoCeldaDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [PlanillaControlFotoCelda]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_PlanSepareLoadAll: LoadAll of PlanSepare (_PlanSepare)
CREATE PROCEDURE [proc_PlanSepareLoadAll]
AS
BEGIN
    SELECT [Numero], [Fecha], [Nit], [Bodega], [Valor], [Total], [TotalAbonado], [Iva]
    FROM [PlanSepare]
END
GO

-- proc_PlanSepareLoadByPrimaryKey: LoadByPrimaryKey of PlanSepare (_PlanSepare)
CREATE PROCEDURE [proc_PlanSepareLoadByPrimaryKey]
(
    @Numero varchar(20)
)
AS
BEGIN
    SELECT [Numero], [Fecha], [Nit], [Bodega], [Valor], [Total], [TotalAbonado], [Iva]
    FROM [PlanSepare]
    WHERE [Numero] = @Numero
END
GO

-- proc_PlanSepareInsert: Insert of PlanSepare (_PlanSepare)
CREATE PROCEDURE [proc_PlanSepareInsert]
(
    @Numero varchar(20),
    @Fecha datetime,
    @Nit varchar(20),
    @Bodega varchar(3),
    @Valor decimal(18,2),
    @Total decimal(18,2),
    @TotalAbonado decimal(18,2),
    @Iva decimal(18,2)
)
AS
BEGIN
    INSERT INTO [PlanSepare] ([Numero], [Fecha], [Nit], [Bodega], [Valor], [Total], [TotalAbonado], [Iva])
    VALUES (@Numero, @Fecha, @Nit, @Bodega, @Valor, @Total, @TotalAbonado, @Iva)
END
GO

-- proc_PlanSepareUpdate: Update of PlanSepare (_PlanSepare)
CREATE PROCEDURE [proc_PlanSepareUpdate]
(
    @Numero varchar(20),
    @Fecha datetime,
    @Nit varchar(20),
    @Bodega varchar(3),
    @Valor decimal(18,2),
    @Total decimal(18,2),
    @TotalAbonado decimal(18,2),
    @Iva decimal(18,2)
)
AS
BEGIN
    UPDATE [PlanSepare]
    SET [Fecha] = @Fecha,
        [Nit] = @Nit,
        [Bodega] = @Bodega,
        [Valor] = @Valor,
        [Total] = @Total,
        [TotalAbonado] = @TotalAbonado,
        [Iva] = @Iva
    WHERE [Numero] = @Numero
END
GO

-- proc_PlanSepareDelete: Delete of PlanSepare (_PlanSepare)
CREATE PROCEDURE [proc_PlanSepareDelete]
(
    @Numero varchar(20)
)
AS
BEGIN
    DELETE FROM [PlanSepare]
    WHERE [Numero] = @Numero
END
GO

-- proc_RBSLoadAll: LoadAll of RBS (_RBS)
CREATE PROCEDURE [proc_RBSLoadAll]
AS
BEGIN
    SELECT [RoleName], [Process], [Permission]
    FROM [RBS]
END
GO

-- proc_RBSLoadByPrimaryKey: LoadByPrimaryKey of RBS (_RBS)
CREATE PROCEDURE [proc_RBSLoadByPrimaryKey]
(
    @RoleName nvarchar(256),
    @Process varchar(20),
    @Permission varchar(20)
)
AS
BEGIN
    SELECT [RoleName], [Process], [Permission]
    FROM [RBS]
    WHERE [RoleName] = @RoleName AND [Process] = @Process AND [Permission] = @Permission
END
GO

-- proc_RBSInsert: Insert of RBS (_RBS)
CREATE PROCEDURE [proc_RBSInsert]
(
    @RoleName nvarchar(256),
    @Process varchar(20),
    @Permission varchar(20)
)
AS
BEGIN
    INSERT INTO [RBS] ([RoleName], [Process], [Permission])
    VALUES (@RoleName, @Process, @Permission)
END
GO

-- proc_RBSUpdate: Update of RBS (_RBS)
CREATE PROCEDURE [proc_RBSUpdate]
(
    @RoleName nvarchar(256),
    @Process varchar(20),
    @Permission varchar(20)
)
AS
BEGIN
    UPDATE [RBS]
    SET [RoleName] = @RoleName
    WHERE [RoleName] = @RoleName AND [Process] = @Process AND [Permission] = @Permission
END
GO

-- proc_RBSDelete: Delete of RBS (_RBS)
CREATE PROCEDURE [proc_RBSDelete]
(
    @RoleName nvarchar(256),
    @Process varchar(20),
    @Permission varchar(20)
)
AS
BEGIN
    DELETE FROM [RBS]
    WHERE [RoleName] = @RoleName AND [Process] = @Process AND [Permission] = @Permission
END
GO

-- proc_recibos1_2000LoadAll: LoadAll of recibos1_2000 (_recibos1_2000)
CREATE PROCEDURE [proc_recibos1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [mes], [anulado], [espera], [nit], [fecha], [cuentacontable], [vendedor], [valor], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [SALDO], [IMPRIMIRSALDO], [NUM_DOC_ESPERA], [ZONA], [DOCUMENTO]
    FROM [recibos1_2000]
END
GO

-- proc_recibos1_2000LoadByPrimaryKey: LoadByPrimaryKey of recibos1_2000 (_recibos1_2000)
CREATE PROCEDURE [proc_recibos1_2000LoadByPrimaryKey]
(
    @Numero varchar(20)
)
AS
BEGIN
    SELECT [numero], [mes], [anulado], [espera], [nit], [fecha], [cuentacontable], [vendedor], [valor], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [SALDO], [IMPRIMIRSALDO], [NUM_DOC_ESPERA], [ZONA], [DOCUMENTO]
    FROM [recibos1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_recibos1_2000Insert: Insert of recibos1_2000 (_recibos1_2000)
CREATE PROCEDURE [proc_recibos1_2000Insert]
(
    @Numero varchar(20),
    @Mes char(6),
    @Anulado int,
    @Espera int,
    @Nit char(20),
    @Fecha datetime,
    @Cuentacontable char(20),
    @Vendedor char(4),
    @Valor decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @SALDO decimal(18,2),
    @IMPRIMIRSALDO int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3),
    @DOCUMENTO char(12)
)
AS
BEGIN
    INSERT INTO [recibos1_2000] ([numero], [mes], [anulado], [espera], [nit], [fecha], [cuentacontable], [vendedor], [valor], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [SALDO], [IMPRIMIRSALDO], [NUM_DOC_ESPERA], [ZONA], [DOCUMENTO])
    VALUES (@Numero, @Mes, @Anulado, @Espera, @Nit, @Fecha, @Cuentacontable, @Vendedor, @Valor, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @SALDO, @IMPRIMIRSALDO, @NUM_DOC_ESPERA, @ZONA, @DOCUMENTO)
END
GO

-- proc_recibos1_2000Update: Update of recibos1_2000 (_recibos1_2000)
CREATE PROCEDURE [proc_recibos1_2000Update]
(
    @Numero varchar(20),
    @Mes char(6),
    @Anulado int,
    @Espera int,
    @Nit char(20),
    @Fecha datetime,
    @Cuentacontable char(20),
    @Vendedor char(4),
    @Valor decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @SALDO decimal(18,2),
    @IMPRIMIRSALDO int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3),
    @DOCUMENTO char(12)
)
AS
BEGIN
    UPDATE [recibos1_2000]
    SET [mes] = @Mes,
        [anulado] = @Anulado,
        [espera] = @Espera,
        [nit] = @Nit,
        [fecha] = @Fecha,
        [cuentacontable] = @Cuentacontable,
        [vendedor] = @Vendedor,
        [valor] = @Valor,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [SALDO] = @SALDO,
        [IMPRIMIRSALDO] = @IMPRIMIRSALDO,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA,
        [DOCUMENTO] = @DOCUMENTO
    WHERE [numero] = @Numero
END
GO

-- proc_recibos1_2000Delete: Delete of recibos1_2000 (_recibos1_2000)
CREATE PROCEDURE [proc_recibos1_2000Delete]
(
    @Numero varchar(20)
)
AS
BEGIN
    DELETE FROM [recibos1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_recibos2_2000LoadAll: LoadAll of recibos2_2000 (_recibos2_2000)
CREATE PROCEDURE [proc_recibos2_2000LoadAll]
AS
BEGIN
    SELECT [numero], [anulado], [nit], [factura], [descripcion], [valor], [cuentacontable], [naturaleza], [id], [ordenpago], [CCOSTOS], [CANTIDAD]
    FROM [recibos2_2000]
END
GO

-- proc_recibos2_2000LoadByPrimaryKey: LoadByPrimaryKey of recibos2_2000 (_recibos2_2000)
CREATE PROCEDURE [proc_recibos2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [numero], [anulado], [nit], [factura], [descripcion], [valor], [cuentacontable], [naturaleza], [id], [ordenpago], [CCOSTOS], [CANTIDAD]
    FROM [recibos2_2000]
    WHERE [id] = @Id
END
GO

-- proc_recibos2_2000Insert: Insert of recibos2_2000 (_recibos2_2000)
CREATE PROCEDURE [proc_recibos2_2000Insert]
(
    @Numero varchar(20),
    @Anulado int,
    @Nit char(20),
    @Factura varchar(12),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cuentacontable varchar(20),
    @Naturaleza int,
    @Id int OUTPUT,
    @Ordenpago varchar(12),
    @CCOSTOS char(20),
    @CANTIDAD decimal(18,2)
)
AS
BEGIN
    INSERT INTO [recibos2_2000] ([numero], [anulado], [nit], [factura], [descripcion], [valor], [cuentacontable], [naturaleza], [ordenpago], [CCOSTOS], [CANTIDAD])
    VALUES (@Numero, @Anulado, @Nit, @Factura, @Descripcion, @Valor, @Cuentacontable, @Naturaleza, @Ordenpago, @CCOSTOS, @CANTIDAD)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_recibos2_2000Update: Update of recibos2_2000 (_recibos2_2000)
CREATE PROCEDURE [proc_recibos2_2000Update]
(
    @Numero varchar(20),
    @Anulado int,
    @Nit char(20),
    @Factura varchar(12),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cuentacontable varchar(20),
    @Naturaleza int,
    @Id int,
    @Ordenpago varchar(12),
    @CCOSTOS char(20),
    @CANTIDAD decimal(18,2)
)
AS
BEGIN
    UPDATE [recibos2_2000]
    SET [numero] = @Numero,
        [anulado] = @Anulado,
        [nit] = @Nit,
        [factura] = @Factura,
        [descripcion] = @Descripcion,
        [valor] = @Valor,
        [cuentacontable] = @Cuentacontable,
        [naturaleza] = @Naturaleza,
        [ordenpago] = @Ordenpago,
        [CCOSTOS] = @CCOSTOS,
        [CANTIDAD] = @CANTIDAD
    WHERE [id] = @Id
END
GO

-- proc_recibos2_2000Delete: Delete of recibos2_2000 (_recibos2_2000)
CREATE PROCEDURE [proc_recibos2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [recibos2_2000]
    WHERE [id] = @Id
END
GO

-- proc_RegistroEvalucionEmpresasTransporteLoadAll: LoadAll of RegistroEvalucionEmpresasTransporte (_RegistroEvalucionEmpresasTransporte)
CREATE PROCEDURE [proc_RegistroEvalucionEmpresasTransporteLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Empresa], [Desde], [Hasta], [ServicioPrestadosPeriodo], [PosVentaPuntajeAsignado], [PosVentaQuejasAtendidasSolucionadas], [PosVentaQuejasNoSolucionadasContestadas], [PosVentaDemeritosTotales], [PosVentaPuntajeObtenido], [CumplimientoPrestadosPeriodo], [CumpliientoPuntateAsignado], [CumplimientoEnviosEntregadosTiempo], [CumplimientoEnviosRetrasados], [CumplimientoDemeritosTotales], [CumplimientoPuntajeObtenido], [PrecioPuntajeAsignado], [PrecioPrestadosPeriodo], [PrecioOrdenesIgualoMasBajoCompetencia], [PrecioOrdenes1a5MasAltoCompetencia], [PrecioOrdenes6a10MasAltoCompetencia], [PrecioOrdenes11a20MasAltoCompetencia], [PrecioOrdenes21a50MasAltoCompetencia], [PrecioOrdenes50MasAltoCompetencia], [PrecioDemeritosTotales], [PrecioPuntajeObtenido], [CondicionesPagoPrestadosPeriodo], [CondicionesPagoPuntajeAsignado], [CondicionesPagoOrdenesPagoa30dDiasoMas], [CondicionesPagoOrdenesExigiendoPagoaMenos30Dias], [CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia], [CondicionesPagoOrdenesExigiendoPagoContado], [CondicionesPagoDemeritosTotales], [CondicionesPagoPuntajeObtenido], [PuntajeTotalAsignado], [PuntajeTotalObtenido], [Realizo], [Reviso], [Aprobo], [Coordinador]
    FROM [RegistroEvalucionEmpresasTransporte]
END
GO

-- proc_RegistroEvalucionEmpresasTransporteLoadByPrimaryKey: LoadByPrimaryKey of RegistroEvalucionEmpresasTransporte (_RegistroEvalucionEmpresasTransporte)
CREATE PROCEDURE [proc_RegistroEvalucionEmpresasTransporteLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Empresa], [Desde], [Hasta], [ServicioPrestadosPeriodo], [PosVentaPuntajeAsignado], [PosVentaQuejasAtendidasSolucionadas], [PosVentaQuejasNoSolucionadasContestadas], [PosVentaDemeritosTotales], [PosVentaPuntajeObtenido], [CumplimientoPrestadosPeriodo], [CumpliientoPuntateAsignado], [CumplimientoEnviosEntregadosTiempo], [CumplimientoEnviosRetrasados], [CumplimientoDemeritosTotales], [CumplimientoPuntajeObtenido], [PrecioPuntajeAsignado], [PrecioPrestadosPeriodo], [PrecioOrdenesIgualoMasBajoCompetencia], [PrecioOrdenes1a5MasAltoCompetencia], [PrecioOrdenes6a10MasAltoCompetencia], [PrecioOrdenes11a20MasAltoCompetencia], [PrecioOrdenes21a50MasAltoCompetencia], [PrecioOrdenes50MasAltoCompetencia], [PrecioDemeritosTotales], [PrecioPuntajeObtenido], [CondicionesPagoPrestadosPeriodo], [CondicionesPagoPuntajeAsignado], [CondicionesPagoOrdenesPagoa30dDiasoMas], [CondicionesPagoOrdenesExigiendoPagoaMenos30Dias], [CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia], [CondicionesPagoOrdenesExigiendoPagoContado], [CondicionesPagoDemeritosTotales], [CondicionesPagoPuntajeObtenido], [PuntajeTotalAsignado], [PuntajeTotalObtenido], [Realizo], [Reviso], [Aprobo], [Coordinador]
    FROM [RegistroEvalucionEmpresasTransporte]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_RegistroEvalucionEmpresasTransporteInsert: Insert of RegistroEvalucionEmpresasTransporte (_RegistroEvalucionEmpresasTransporte)
CREATE PROCEDURE [proc_RegistroEvalucionEmpresasTransporteInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime,
    @Empresa varchar(20),
    @Desde datetime,
    @Hasta datetime,
    @ServicioPrestadosPeriodo decimal(18,2),
    @PosVentaPuntajeAsignado decimal(18,2),
    @PosVentaQuejasAtendidasSolucionadas decimal(18,2),
    @PosVentaQuejasNoSolucionadasContestadas decimal(18,2),
    @PosVentaDemeritosTotales decimal(18,2),
    @PosVentaPuntajeObtenido decimal(18,2),
    @CumplimientoPrestadosPeriodo decimal(18,2),
    @CumpliientoPuntateAsignado decimal(18,2),
    @CumplimientoEnviosEntregadosTiempo decimal(18,2),
    @CumplimientoEnviosRetrasados decimal(18,2),
    @CumplimientoDemeritosTotales decimal(18,2),
    @CumplimientoPuntajeObtenido decimal(18,2),
    @PrecioPuntajeAsignado decimal(18,2),
    @PrecioPrestadosPeriodo decimal(18,2),
    @PrecioOrdenesIgualoMasBajoCompetencia decimal(18,2),
    @PrecioOrdenes1a5MasAltoCompetencia decimal(18,2),
    @PrecioOrdenes6a10MasAltoCompetencia decimal(18,2),
    @PrecioOrdenes11a20MasAltoCompetencia decimal(18,2),
    @PrecioOrdenes21a50MasAltoCompetencia decimal(18,2),
    @PrecioOrdenes50MasAltoCompetencia decimal(18,2),
    @PrecioDemeritosTotales decimal(18,2),
    @PrecioPuntajeObtenido decimal(18,2),
    @CondicionesPagoPrestadosPeriodo decimal(18,2),
    @CondicionesPagoPuntajeAsignado decimal(18,2),
    @CondicionesPagoOrdenesPagoa30dDiasoMas decimal(18,2),
    @CondicionesPagoOrdenesExigiendoPagoaMenos30Dias decimal(18,2),
    @CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia decimal(18,2),
    @CondicionesPagoOrdenesExigiendoPagoContado decimal(18,2),
    @CondicionesPagoDemeritosTotales decimal(18,2),
    @CondicionesPagoPuntajeObtenido decimal(18,2),
    @PuntajeTotalAsignado decimal(18,2),
    @PuntajeTotalObtenido decimal(18,2),
    @Realizo varchar(20),
    @Reviso varchar(20),
    @Aprobo varchar(20),
    @Coordinador varchar(20)
)
AS
BEGIN
    INSERT INTO [RegistroEvalucionEmpresasTransporte] ([Fecha], [Empresa], [Desde], [Hasta], [ServicioPrestadosPeriodo], [PosVentaPuntajeAsignado], [PosVentaQuejasAtendidasSolucionadas], [PosVentaQuejasNoSolucionadasContestadas], [PosVentaDemeritosTotales], [PosVentaPuntajeObtenido], [CumplimientoPrestadosPeriodo], [CumpliientoPuntateAsignado], [CumplimientoEnviosEntregadosTiempo], [CumplimientoEnviosRetrasados], [CumplimientoDemeritosTotales], [CumplimientoPuntajeObtenido], [PrecioPuntajeAsignado], [PrecioPrestadosPeriodo], [PrecioOrdenesIgualoMasBajoCompetencia], [PrecioOrdenes1a5MasAltoCompetencia], [PrecioOrdenes6a10MasAltoCompetencia], [PrecioOrdenes11a20MasAltoCompetencia], [PrecioOrdenes21a50MasAltoCompetencia], [PrecioOrdenes50MasAltoCompetencia], [PrecioDemeritosTotales], [PrecioPuntajeObtenido], [CondicionesPagoPrestadosPeriodo], [CondicionesPagoPuntajeAsignado], [CondicionesPagoOrdenesPagoa30dDiasoMas], [CondicionesPagoOrdenesExigiendoPagoaMenos30Dias], [CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia], [CondicionesPagoOrdenesExigiendoPagoContado], [CondicionesPagoDemeritosTotales], [CondicionesPagoPuntajeObtenido], [PuntajeTotalAsignado], [PuntajeTotalObtenido], [Realizo], [Reviso], [Aprobo], [Coordinador])
    VALUES (@Fecha, @Empresa, @Desde, @Hasta, @ServicioPrestadosPeriodo, @PosVentaPuntajeAsignado, @PosVentaQuejasAtendidasSolucionadas, @PosVentaQuejasNoSolucionadasContestadas, @PosVentaDemeritosTotales, @PosVentaPuntajeObtenido, @CumplimientoPrestadosPeriodo, @CumpliientoPuntateAsignado, @CumplimientoEnviosEntregadosTiempo, @CumplimientoEnviosRetrasados, @CumplimientoDemeritosTotales, @CumplimientoPuntajeObtenido, @PrecioPuntajeAsignado, @PrecioPrestadosPeriodo, @PrecioOrdenesIgualoMasBajoCompetencia, @PrecioOrdenes1a5MasAltoCompetencia, @PrecioOrdenes6a10MasAltoCompetencia, @PrecioOrdenes11a20MasAltoCompetencia, @PrecioOrdenes21a50MasAltoCompetencia, @PrecioOrdenes50MasAltoCompetencia, @PrecioDemeritosTotales, @PrecioPuntajeObtenido, @CondicionesPagoPrestadosPeriodo, @CondicionesPagoPuntajeAsignado, @CondicionesPagoOrdenesPagoa30dDiasoMas, @CondicionesPagoOrdenesExigiendoPagoaMenos30Dias, @CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia, @CondicionesPagoOrdenesExigiendoPagoContado, @CondicionesPagoDemeritosTotales, @CondicionesPagoPuntajeObtenido, @PuntajeTotalAsignado, @PuntajeTotalObtenido, @Realizo, @Reviso, @Aprobo, @Coordinador)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_RegistroEvalucionEmpresasTransporteUpdate: Update of RegistroEvalucionEmpresasTransporte (_RegistroEvalucionEmpresasTransporte)
CREATE PROCEDURE [proc_RegistroEvalucionEmpresasTransporteUpdate]
(
    @Consecutivo int,
    @Fecha datetime,
    @Empresa varchar(20),
    @Desde datetime,
    @Hasta datetime,
    @ServicioPrestadosPeriodo decimal(18,2),
    @PosVentaPuntajeAsignado decimal(18,2),
    @PosVentaQuejasAtendidasSolucionadas decimal(18,2),
    @PosVentaQuejasNoSolucionadasContestadas decimal(18,2),
    @PosVentaDemeritosTotales decimal(18,2),
    @PosVentaPuntajeObtenido decimal(18,2),
    @CumplimientoPrestadosPeriodo decimal(18,2),
    @CumpliientoPuntateAsignado decimal(18,2),
    @CumplimientoEnviosEntregadosTiempo decimal(18,2),
    @CumplimientoEnviosRetrasados decimal(18,2),
    @CumplimientoDemeritosTotales decimal(18,2),
    @CumplimientoPuntajeObtenido decimal(18,2),
    @PrecioPuntajeAsignado decimal(18,2),
    @PrecioPrestadosPeriodo decimal(18,2),
    @PrecioOrdenesIgualoMasBajoCompetencia decimal(18,2),
    @PrecioOrdenes1a5MasAltoCompetencia decimal(18,2),
    @PrecioOrdenes6a10MasAltoCompetencia decimal(18,2),
    @PrecioOrdenes11a20MasAltoCompetencia decimal(18,2),
    @PrecioOrdenes21a50MasAltoCompetencia decimal(18,2),
    @PrecioOrdenes50MasAltoCompetencia decimal(18,2),
    @PrecioDemeritosTotales decimal(18,2),
    @PrecioPuntajeObtenido decimal(18,2),
    @CondicionesPagoPrestadosPeriodo decimal(18,2),
    @CondicionesPagoPuntajeAsignado decimal(18,2),
    @CondicionesPagoOrdenesPagoa30dDiasoMas decimal(18,2),
    @CondicionesPagoOrdenesExigiendoPagoaMenos30Dias decimal(18,2),
    @CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia decimal(18,2),
    @CondicionesPagoOrdenesExigiendoPagoContado decimal(18,2),
    @CondicionesPagoDemeritosTotales decimal(18,2),
    @CondicionesPagoPuntajeObtenido decimal(18,2),
    @PuntajeTotalAsignado decimal(18,2),
    @PuntajeTotalObtenido decimal(18,2),
    @Realizo varchar(20),
    @Reviso varchar(20),
    @Aprobo varchar(20),
    @Coordinador varchar(20)
)
AS
BEGIN
    UPDATE [RegistroEvalucionEmpresasTransporte]
    SET [Fecha] = @Fecha,
        [Empresa] = @Empresa,
        [Desde] = @Desde,
        [Hasta] = @Hasta,
        [ServicioPrestadosPeriodo] = @ServicioPrestadosPeriodo,
        [PosVentaPuntajeAsignado] = @PosVentaPuntajeAsignado,
        [PosVentaQuejasAtendidasSolucionadas] = @PosVentaQuejasAtendidasSolucionadas,
        [PosVentaQuejasNoSolucionadasContestadas] = @PosVentaQuejasNoSolucionadasContestadas,
        [PosVentaDemeritosTotales] = @PosVentaDemeritosTotales,
        [PosVentaPuntajeObtenido] = @PosVentaPuntajeObtenido,
        [CumplimientoPrestadosPeriodo] = @CumplimientoPrestadosPeriodo,
        [CumpliientoPuntateAsignado] = @CumpliientoPuntateAsignado,
        [CumplimientoEnviosEntregadosTiempo] = @CumplimientoEnviosEntregadosTiempo,
        [CumplimientoEnviosRetrasados] = @CumplimientoEnviosRetrasados,
        [CumplimientoDemeritosTotales] = @CumplimientoDemeritosTotales,
        [CumplimientoPuntajeObtenido] = @CumplimientoPuntajeObtenido,
        [PrecioPuntajeAsignado] = @PrecioPuntajeAsignado,
        [PrecioPrestadosPeriodo] = @PrecioPrestadosPeriodo,
        [PrecioOrdenesIgualoMasBajoCompetencia] = @PrecioOrdenesIgualoMasBajoCompetencia,
        [PrecioOrdenes1a5MasAltoCompetencia] = @PrecioOrdenes1a5MasAltoCompetencia,
        [PrecioOrdenes6a10MasAltoCompetencia] = @PrecioOrdenes6a10MasAltoCompetencia,
        [PrecioOrdenes11a20MasAltoCompetencia] = @PrecioOrdenes11a20MasAltoCompetencia,
        [PrecioOrdenes21a50MasAltoCompetencia] = @PrecioOrdenes21a50MasAltoCompetencia,
        [PrecioOrdenes50MasAltoCompetencia] = @PrecioOrdenes50MasAltoCompetencia,
        [PrecioDemeritosTotales] = @PrecioDemeritosTotales,
        [PrecioPuntajeObtenido] = @PrecioPuntajeObtenido,
        [CondicionesPagoPrestadosPeriodo] = @CondicionesPagoPrestadosPeriodo,
        [CondicionesPagoPuntajeAsignado] = @CondicionesPagoPuntajeAsignado,
        [CondicionesPagoOrdenesPagoa30dDiasoMas] = @CondicionesPagoOrdenesPagoa30dDiasoMas,
        [CondicionesPagoOrdenesExigiendoPagoaMenos30Dias] = @CondicionesPagoOrdenesExigiendoPagoaMenos30Dias,
        [CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia] = @CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia,
        [CondicionesPagoOrdenesExigiendoPagoContado] = @CondicionesPagoOrdenesExigiendoPagoContado,
        [CondicionesPagoDemeritosTotales] = @CondicionesPagoDemeritosTotales,
        [CondicionesPagoPuntajeObtenido] = @CondicionesPagoPuntajeObtenido,
        [PuntajeTotalAsignado] = @PuntajeTotalAsignado,
        [PuntajeTotalObtenido] = @PuntajeTotalObtenido,
        [Realizo] = @Realizo,
        [Reviso] = @Reviso,
        [Aprobo] = @Aprobo,
        [Coordinador] = @Coordinador
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_RegistroEvalucionEmpresasTransporteDelete: Delete of RegistroEvalucionEmpresasTransporte (_RegistroEvalucionEmpresasTransporte)
CREATE PROCEDURE [proc_RegistroEvalucionEmpresasTransporteDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [RegistroEvalucionEmpresasTransporte]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_RegistroProductoNoConformeLoadAll: LoadAll of RegistroProductoNoConforme (_RegistroProductoNoConforme)
CREATE PROCEDURE [proc_RegistroProductoNoConformeLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Reviso], [Aprobo]
    FROM [RegistroProductoNoConforme]
END
GO

-- proc_RegistroProductoNoConformeLoadByPrimaryKey: LoadByPrimaryKey of RegistroProductoNoConforme (_RegistroProductoNoConforme)
CREATE PROCEDURE [proc_RegistroProductoNoConformeLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Reviso], [Aprobo]
    FROM [RegistroProductoNoConforme]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_RegistroProductoNoConformeInsert: Insert of RegistroProductoNoConforme (_RegistroProductoNoConforme)
CREATE PROCEDURE [proc_RegistroProductoNoConformeInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime,
    @Reviso varchar(20),
    @Aprobo varchar(20)
)
AS
BEGIN
    INSERT INTO [RegistroProductoNoConforme] ([Fecha], [Reviso], [Aprobo])
    VALUES (@Fecha, @Reviso, @Aprobo)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_RegistroProductoNoConformeUpdate: Update of RegistroProductoNoConforme (_RegistroProductoNoConforme)
CREATE PROCEDURE [proc_RegistroProductoNoConformeUpdate]
(
    @Consecutivo int,
    @Fecha datetime,
    @Reviso varchar(20),
    @Aprobo varchar(20)
)
AS
BEGIN
    UPDATE [RegistroProductoNoConforme]
    SET [Fecha] = @Fecha,
        [Reviso] = @Reviso,
        [Aprobo] = @Aprobo
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_RegistroProductoNoConformeDelete: Delete of RegistroProductoNoConforme (_RegistroProductoNoConforme)
CREATE PROCEDURE [proc_RegistroProductoNoConformeDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [RegistroProductoNoConforme]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_remision1_2000LoadAll: LoadAll of remision1_2000 (_remision1_2000)
CREATE PROCEDURE [proc_remision1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [mes], [anulado], [espera], [fecha], [nit], [vendedor], [valor], [descuento], [iva], [bodega], [vencimiento], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA], [OBSERVACIONES], [DOCUMENTO]
    FROM [remision1_2000]
END
GO

-- proc_remision1_2000LoadByPrimaryKey: LoadByPrimaryKey of remision1_2000 (_remision1_2000)
CREATE PROCEDURE [proc_remision1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [mes], [anulado], [espera], [fecha], [nit], [vendedor], [valor], [descuento], [iva], [bodega], [vencimiento], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA], [OBSERVACIONES], [DOCUMENTO]
    FROM [remision1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_remision1_2000Insert: Insert of remision1_2000 (_remision1_2000)
CREATE PROCEDURE [proc_remision1_2000Insert]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Espera int,
    @Fecha datetime,
    @Nit char(20),
    @Vendedor char(4),
    @Valor decimal(18,2),
    @Descuento decimal(18,2),
    @Iva decimal(18,2),
    @Bodega char(3),
    @Vencimiento datetime,
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3),
    @OBSERVACIONES char(98),
    @DOCUMENTO char(12)
)
AS
BEGIN
    INSERT INTO [remision1_2000] ([numero], [mes], [anulado], [espera], [fecha], [nit], [vendedor], [valor], [descuento], [iva], [bodega], [vencimiento], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NUM_DOC_ESPERA], [ZONA], [OBSERVACIONES], [DOCUMENTO])
    VALUES (@Numero, @Mes, @Anulado, @Espera, @Fecha, @Nit, @Vendedor, @Valor, @Descuento, @Iva, @Bodega, @Vencimiento, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @NUM_DOC_ESPERA, @ZONA, @OBSERVACIONES, @DOCUMENTO)
END
GO

-- proc_remision1_2000Update: Update of remision1_2000 (_remision1_2000)
CREATE PROCEDURE [proc_remision1_2000Update]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Espera int,
    @Fecha datetime,
    @Nit char(20),
    @Vendedor char(4),
    @Valor decimal(18,2),
    @Descuento decimal(18,2),
    @Iva decimal(18,2),
    @Bodega char(3),
    @Vencimiento datetime,
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3),
    @OBSERVACIONES char(98),
    @DOCUMENTO char(12)
)
AS
BEGIN
    UPDATE [remision1_2000]
    SET [mes] = @Mes,
        [anulado] = @Anulado,
        [espera] = @Espera,
        [fecha] = @Fecha,
        [nit] = @Nit,
        [vendedor] = @Vendedor,
        [valor] = @Valor,
        [descuento] = @Descuento,
        [iva] = @Iva,
        [bodega] = @Bodega,
        [vencimiento] = @Vencimiento,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA,
        [OBSERVACIONES] = @OBSERVACIONES,
        [DOCUMENTO] = @DOCUMENTO
    WHERE [numero] = @Numero
END
GO

-- proc_remision1_2000Delete: Delete of remision1_2000 (_remision1_2000)
CREATE PROCEDURE [proc_remision1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [remision1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_remision2_2000LoadAll: LoadAll of remision2_2000 (_remision2_2000)
CREATE PROCEDURE [proc_remision2_2000LoadAll]
AS
BEGIN
    SELECT [id], [numero], [referencia], [descripcion], [valor], [cantidad], [descuento], [tarifaiva], [ensamblado], [anulado], [numeropedido], [ccostos], [UNIDADMEDIDA], [SERIE]
    FROM [remision2_2000]
END
GO

-- proc_remision2_2000LoadByPrimaryKey: LoadByPrimaryKey of remision2_2000 (_remision2_2000)
CREATE PROCEDURE [proc_remision2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [id], [numero], [referencia], [descripcion], [valor], [cantidad], [descuento], [tarifaiva], [ensamblado], [anulado], [numeropedido], [ccostos], [UNIDADMEDIDA], [SERIE]
    FROM [remision2_2000]
    WHERE [id] = @Id
END
GO

-- proc_remision2_2000Insert: Insert of remision2_2000 (_remision2_2000)
CREATE PROCEDURE [proc_remision2_2000Insert]
(
    @Id int OUTPUT,
    @Numero char(12),
    @Referencia char(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Descuento decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Ensamblado int,
    @Anulado int,
    @Numeropedido varchar(12),
    @Ccostos char(20),
    @UNIDADMEDIDA char(15),
    @SERIE varchar(50)
)
AS
BEGIN
    INSERT INTO [remision2_2000] ([numero], [referencia], [descripcion], [valor], [cantidad], [descuento], [tarifaiva], [ensamblado], [anulado], [numeropedido], [ccostos], [UNIDADMEDIDA], [SERIE])
    VALUES (@Numero, @Referencia, @Descripcion, @Valor, @Cantidad, @Descuento, @Tarifaiva, @Ensamblado, @Anulado, @Numeropedido, @Ccostos, @UNIDADMEDIDA, @SERIE)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_remision2_2000Update: Update of remision2_2000 (_remision2_2000)
CREATE PROCEDURE [proc_remision2_2000Update]
(
    @Id int,
    @Numero char(12),
    @Referencia char(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Descuento decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Ensamblado int,
    @Anulado int,
    @Numeropedido varchar(12),
    @Ccostos char(20),
    @UNIDADMEDIDA char(15),
    @SERIE varchar(50)
)
AS
BEGIN
    UPDATE [remision2_2000]
    SET [numero] = @Numero,
        [referencia] = @Referencia,
        [descripcion] = @Descripcion,
        [valor] = @Valor,
        [cantidad] = @Cantidad,
        [descuento] = @Descuento,
        [tarifaiva] = @Tarifaiva,
        [ensamblado] = @Ensamblado,
        [anulado] = @Anulado,
        [numeropedido] = @Numeropedido,
        [ccostos] = @Ccostos,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [SERIE] = @SERIE
    WHERE [id] = @Id
END
GO

-- proc_remision2_2000Delete: Delete of remision2_2000 (_remision2_2000)
CREATE PROCEDURE [proc_remision2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [remision2_2000]
    WHERE [id] = @Id
END
GO

-- proc_retencionesLoadAll: LoadAll of retenciones (_retenciones)
CREATE PROCEDURE [proc_retencionesLoadAll]
AS
BEGIN
    SELECT [retencion], [porcentaje], [base], [cuentacompras], [detallecompras], [cuentaventas], [detalleventas], [anticipoiva], [porcentaje_SIMPLIFI], [cuenta_compras_SIMPLIFI], [cuenta_autoreteIVA_SIMPLIFI], [cuenta_autoreteFuente_Autorete], [detalle_autoreteFuente_Autoret], [CUENTA_ANTICIPOIVA]
    FROM [retenciones]
END
GO

-- proc_retencionesLoadByPrimaryKey: LoadByPrimaryKey of retenciones (_retenciones)
CREATE PROCEDURE [proc_retencionesLoadByPrimaryKey]
(
    @Retencion char(2)
)
AS
BEGIN
    SELECT [retencion], [porcentaje], [base], [cuentacompras], [detallecompras], [cuentaventas], [detalleventas], [anticipoiva], [porcentaje_SIMPLIFI], [cuenta_compras_SIMPLIFI], [cuenta_autoreteIVA_SIMPLIFI], [cuenta_autoreteFuente_Autorete], [detalle_autoreteFuente_Autoret], [CUENTA_ANTICIPOIVA]
    FROM [retenciones]
    WHERE [retencion] = @Retencion
END
GO

-- proc_retencionesInsert: Insert of retenciones (_retenciones)
CREATE PROCEDURE [proc_retencionesInsert]
(
    @Retencion char(2),
    @Porcentaje decimal(18,2),
    @Base decimal(18,2),
    @Cuentacompras varchar(20),
    @Detallecompras varchar(30),
    @Cuentaventas varchar(20),
    @Detalleventas varchar(30),
    @Anticipoiva decimal(18,2),
    @Porcentaje_SIMPLIFI decimal(18,2),
    @Cuenta_compras_SIMPLIFI varchar(20),
    @Cuenta_autoreteIVA_SIMPLIFI varchar(20),
    @Cuenta_autoreteFuente_Autorete varchar(20),
    @Detalle_autoreteFuente_Autoret varchar(30),
    @CUENTA_ANTICIPOIVA varchar(20)
)
AS
BEGIN
    INSERT INTO [retenciones] ([retencion], [porcentaje], [base], [cuentacompras], [detallecompras], [cuentaventas], [detalleventas], [anticipoiva], [porcentaje_SIMPLIFI], [cuenta_compras_SIMPLIFI], [cuenta_autoreteIVA_SIMPLIFI], [cuenta_autoreteFuente_Autorete], [detalle_autoreteFuente_Autoret], [CUENTA_ANTICIPOIVA])
    VALUES (@Retencion, @Porcentaje, @Base, @Cuentacompras, @Detallecompras, @Cuentaventas, @Detalleventas, @Anticipoiva, @Porcentaje_SIMPLIFI, @Cuenta_compras_SIMPLIFI, @Cuenta_autoreteIVA_SIMPLIFI, @Cuenta_autoreteFuente_Autorete, @Detalle_autoreteFuente_Autoret, @CUENTA_ANTICIPOIVA)
END
GO

-- proc_retencionesUpdate: Update of retenciones (_retenciones)
CREATE PROCEDURE [proc_retencionesUpdate]
(
    @Retencion char(2),
    @Porcentaje decimal(18,2),
    @Base decimal(18,2),
    @Cuentacompras varchar(20),
    @Detallecompras varchar(30),
    @Cuentaventas varchar(20),
    @Detalleventas varchar(30),
    @Anticipoiva decimal(18,2),
    @Porcentaje_SIMPLIFI decimal(18,2),
    @Cuenta_compras_SIMPLIFI varchar(20),
    @Cuenta_autoreteIVA_SIMPLIFI varchar(20),
    @Cuenta_autoreteFuente_Autorete varchar(20),
    @Detalle_autoreteFuente_Autoret varchar(30),
    @CUENTA_ANTICIPOIVA varchar(20)
)
AS
BEGIN
    UPDATE [retenciones]
    SET [porcentaje] = @Porcentaje,
        [base] = @Base,
        [cuentacompras] = @Cuentacompras,
        [detallecompras] = @Detallecompras,
        [cuentaventas] = @Cuentaventas,
        [detalleventas] = @Detalleventas,
        [anticipoiva] = @Anticipoiva,
        [porcentaje_SIMPLIFI] = @Porcentaje_SIMPLIFI,
        [cuenta_compras_SIMPLIFI] = @Cuenta_compras_SIMPLIFI,
        [cuenta_autoreteIVA_SIMPLIFI] = @Cuenta_autoreteIVA_SIMPLIFI,
        [cuenta_autoreteFuente_Autorete] = @Cuenta_autoreteFuente_Autorete,
        [detalle_autoreteFuente_Autoret] = @Detalle_autoreteFuente_Autoret,
        [CUENTA_ANTICIPOIVA] = @CUENTA_ANTICIPOIVA
    WHERE [retencion] = @Retencion
END
GO

-- proc_retencionesDelete: Delete of retenciones (_retenciones)
CREATE PROCEDURE [proc_retencionesDelete]
(
    @Retencion char(2)
)
AS
BEGIN
    DELETE FROM [retenciones]
    WHERE [retencion] = @Retencion
END
GO

-- proc_SalidasAjustes_EncabezadoLoadAll: LoadAll of SalidasAjustes_Encabezado (_SalidasAjustes_Encabezado)
CREATE PROCEDURE [proc_SalidasAjustes_EncabezadoLoadAll]
AS
BEGIN
    SELECT [NUMERO], [MES], [ANULADO], [FECHA], [OBSERVACIONES], [BODEGA], [ESPERA], [CUENTADEBITO], [CUENTACREDITO], [VALOR], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [PLANPRODUCCION], [PUESTOTRABAJO], [IDORDENP], [NUM_DOC_ESPERA], [ZONA], [CLIENTE], [VENDEDOR]
    FROM [SalidasAjustes_Encabezado]
END
GO

-- proc_SalidasAjustes_EncabezadoLoadByPrimaryKey: LoadByPrimaryKey of SalidasAjustes_Encabezado (_SalidasAjustes_Encabezado)
CREATE PROCEDURE [proc_SalidasAjustes_EncabezadoLoadByPrimaryKey]
(
    @NUMERO int
)
AS
BEGIN
    SELECT [NUMERO], [MES], [ANULADO], [FECHA], [OBSERVACIONES], [BODEGA], [ESPERA], [CUENTADEBITO], [CUENTACREDITO], [VALOR], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [PLANPRODUCCION], [PUESTOTRABAJO], [IDORDENP], [NUM_DOC_ESPERA], [ZONA], [CLIENTE], [VENDEDOR]
    FROM [SalidasAjustes_Encabezado]
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_SalidasAjustes_EncabezadoInsert: Insert of SalidasAjustes_Encabezado (_SalidasAjustes_Encabezado)
CREATE PROCEDURE [proc_SalidasAjustes_EncabezadoInsert]
(
    @NUMERO int OUTPUT,
    @MES char(6),
    @ANULADO int,
    @FECHA datetime,
    @OBSERVACIONES varchar(80),
    @BODEGA char(3),
    @ESPERA int,
    @CUENTADEBITO varchar(20),
    @CUENTACREDITO varchar(20),
    @VALOR decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @PLANPRODUCCION decimal(18,2),
    @PUESTOTRABAJO char(6),
    @IDORDENP char(10),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3),
    @CLIENTE varchar(20),
    @VENDEDOR varchar(4)
)
AS
BEGIN
    INSERT INTO [SalidasAjustes_Encabezado] ([MES], [ANULADO], [FECHA], [OBSERVACIONES], [BODEGA], [ESPERA], [CUENTADEBITO], [CUENTACREDITO], [VALOR], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [PLANPRODUCCION], [PUESTOTRABAJO], [IDORDENP], [NUM_DOC_ESPERA], [ZONA], [CLIENTE], [VENDEDOR])
    VALUES (@MES, @ANULADO, @FECHA, @OBSERVACIONES, @BODEGA, @ESPERA, @CUENTADEBITO, @CUENTACREDITO, @VALOR, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @PLANPRODUCCION, @PUESTOTRABAJO, @IDORDENP, @NUM_DOC_ESPERA, @ZONA, @CLIENTE, @VENDEDOR)
    SET @NUMERO = SCOPE_IDENTITY()
END
GO

-- proc_SalidasAjustes_EncabezadoUpdate: Update of SalidasAjustes_Encabezado (_SalidasAjustes_Encabezado)
CREATE PROCEDURE [proc_SalidasAjustes_EncabezadoUpdate]
(
    @NUMERO int,
    @MES char(6),
    @ANULADO int,
    @FECHA datetime,
    @OBSERVACIONES varchar(80),
    @BODEGA char(3),
    @ESPERA int,
    @CUENTADEBITO varchar(20),
    @CUENTACREDITO varchar(20),
    @VALOR decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @PLANPRODUCCION decimal(18,2),
    @PUESTOTRABAJO char(6),
    @IDORDENP char(10),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3),
    @CLIENTE varchar(20),
    @VENDEDOR varchar(4)
)
AS
BEGIN
    UPDATE [SalidasAjustes_Encabezado]
    SET [MES] = @MES,
        [ANULADO] = @ANULADO,
        [FECHA] = @FECHA,
        [OBSERVACIONES] = @OBSERVACIONES,
        [BODEGA] = @BODEGA,
        [ESPERA] = @ESPERA,
        [CUENTADEBITO] = @CUENTADEBITO,
        [CUENTACREDITO] = @CUENTACREDITO,
        [VALOR] = @VALOR,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [PLANPRODUCCION] = @PLANPRODUCCION,
        [PUESTOTRABAJO] = @PUESTOTRABAJO,
        [IDORDENP] = @IDORDENP,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA,
        [CLIENTE] = @CLIENTE,
        [VENDEDOR] = @VENDEDOR
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_SalidasAjustes_EncabezadoDelete: Delete of SalidasAjustes_Encabezado (_SalidasAjustes_Encabezado)
CREATE PROCEDURE [proc_SalidasAjustes_EncabezadoDelete]
(
    @NUMERO int
)
AS
BEGIN
    DELETE FROM [SalidasAjustes_Encabezado]
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_SocializacionControlRegistrosLoadAll: LoadAll of SocializacionControlRegistros (_SocializacionControlRegistros)
CREATE PROCEDURE [proc_SocializacionControlRegistrosLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [TipoSolicitud], [TipoArchivoDocumento], [Solicitante], [Cargo], [CambiosRealizar], [RazonSolicitud], [JustificacionRechazo], [AproboSolicitud], [Elaboro], [Reviso], [Aprobo]
    FROM [SocializacionControlRegistros]
END
GO

-- proc_SocializacionControlRegistrosLoadByPrimaryKey: LoadByPrimaryKey of SocializacionControlRegistros (_SocializacionControlRegistros)
CREATE PROCEDURE [proc_SocializacionControlRegistrosLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [TipoSolicitud], [TipoArchivoDocumento], [Solicitante], [Cargo], [CambiosRealizar], [RazonSolicitud], [JustificacionRechazo], [AproboSolicitud], [Elaboro], [Reviso], [Aprobo]
    FROM [SocializacionControlRegistros]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_SocializacionControlRegistrosInsert: Insert of SocializacionControlRegistros (_SocializacionControlRegistros)
CREATE PROCEDURE [proc_SocializacionControlRegistrosInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime,
    @TipoSolicitud int,
    @TipoArchivoDocumento int,
    @Solicitante varchar(4000),
    @Cargo varchar(4000),
    @CambiosRealizar text,
    @RazonSolicitud text,
    @JustificacionRechazo text,
    @AproboSolicitud int,
    @Elaboro varchar(20),
    @Reviso varchar(20),
    @Aprobo varchar(20)
)
AS
BEGIN
    INSERT INTO [SocializacionControlRegistros] ([Fecha], [TipoSolicitud], [TipoArchivoDocumento], [Solicitante], [Cargo], [CambiosRealizar], [RazonSolicitud], [JustificacionRechazo], [AproboSolicitud], [Elaboro], [Reviso], [Aprobo])
    VALUES (@Fecha, @TipoSolicitud, @TipoArchivoDocumento, @Solicitante, @Cargo, @CambiosRealizar, @RazonSolicitud, @JustificacionRechazo, @AproboSolicitud, @Elaboro, @Reviso, @Aprobo)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_SocializacionControlRegistrosUpdate: Update of SocializacionControlRegistros (_SocializacionControlRegistros)
CREATE PROCEDURE [proc_SocializacionControlRegistrosUpdate]
(
    @Consecutivo int,
    @Fecha datetime,
    @TipoSolicitud int,
    @TipoArchivoDocumento int,
    @Solicitante varchar(4000),
    @Cargo varchar(4000),
    @CambiosRealizar text,
    @RazonSolicitud text,
    @JustificacionRechazo text,
    @AproboSolicitud int,
    @Elaboro varchar(20),
    @Reviso varchar(20),
    @Aprobo varchar(20)
)
AS
BEGIN
    UPDATE [SocializacionControlRegistros]
    SET [Fecha] = @Fecha,
        [TipoSolicitud] = @TipoSolicitud,
        [TipoArchivoDocumento] = @TipoArchivoDocumento,
        [Solicitante] = @Solicitante,
        [Cargo] = @Cargo,
        [CambiosRealizar] = @CambiosRealizar,
        [RazonSolicitud] = @RazonSolicitud,
        [JustificacionRechazo] = @JustificacionRechazo,
        [AproboSolicitud] = @AproboSolicitud,
        [Elaboro] = @Elaboro,
        [Reviso] = @Reviso,
        [Aprobo] = @Aprobo
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_SocializacionControlRegistrosDelete: Delete of SocializacionControlRegistros (_SocializacionControlRegistros)
CREATE PROCEDURE [proc_SocializacionControlRegistrosDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [SocializacionControlRegistros]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_TabulacionEvaluacionProveedoresLoadAll: LoadAll of TabulacionEvaluacionProveedores (_TabulacionEvaluacionProveedores)
CREATE PROCEDURE [proc_TabulacionEvaluacionProveedoresLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha]
    FROM [TabulacionEvaluacionProveedores]
END
GO

-- proc_TabulacionEvaluacionProveedoresLoadByPrimaryKey: LoadByPrimaryKey of TabulacionEvaluacionProveedores (_TabulacionEvaluacionProveedores)
CREATE PROCEDURE [proc_TabulacionEvaluacionProveedoresLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha]
    FROM [TabulacionEvaluacionProveedores]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_TabulacionEvaluacionProveedoresInsert: Insert of TabulacionEvaluacionProveedores (_TabulacionEvaluacionProveedores)
CREATE PROCEDURE [proc_TabulacionEvaluacionProveedoresInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime
)
AS
BEGIN
    INSERT INTO [TabulacionEvaluacionProveedores] ([Fecha])
    VALUES (@Fecha)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_TabulacionEvaluacionProveedoresUpdate: Update of TabulacionEvaluacionProveedores (_TabulacionEvaluacionProveedores)
CREATE PROCEDURE [proc_TabulacionEvaluacionProveedoresUpdate]
(
    @Consecutivo int,
    @Fecha datetime
)
AS
BEGIN
    UPDATE [TabulacionEvaluacionProveedores]
    SET [Fecha] = @Fecha
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_TabulacionEvaluacionProveedoresDelete: Delete of TabulacionEvaluacionProveedores (_TabulacionEvaluacionProveedores)
CREATE PROCEDURE [proc_TabulacionEvaluacionProveedoresDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [TabulacionEvaluacionProveedores]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_TBLAJUSTELoadAll: LoadAll of TBLAJUSTE (_TBLAJUSTE)
CREATE PROCEDURE [proc_TBLAJUSTELoadAll]
AS
BEGIN
    SELECT [REFERENCIA], [CANTIDAD], [BODEGA], [MES]
    FROM [TBLAJUSTE]
END
GO

-- proc_TBLAJUSTELoadByPrimaryKey: LoadByPrimaryKey of TBLAJUSTE (_TBLAJUSTE)
CREATE PROCEDURE [proc_TBLAJUSTELoadByPrimaryKey]
(
    @REFERENCIA varchar(20),
    @BODEGA varchar(3),
    @MES varchar(6)
)
AS
BEGIN
    SELECT [REFERENCIA], [CANTIDAD], [BODEGA], [MES]
    FROM [TBLAJUSTE]
    WHERE [REFERENCIA] = @REFERENCIA AND [BODEGA] = @BODEGA AND [MES] = @MES
END
GO

-- proc_TBLAJUSTEInsert: Insert of TBLAJUSTE (_TBLAJUSTE)
CREATE PROCEDURE [proc_TBLAJUSTEInsert]
(
    @REFERENCIA varchar(20),
    @CANTIDAD decimal(18,2),
    @BODEGA varchar(3),
    @MES varchar(6)
)
AS
BEGIN
    INSERT INTO [TBLAJUSTE] ([REFERENCIA], [CANTIDAD], [BODEGA], [MES])
    VALUES (@REFERENCIA, @CANTIDAD, @BODEGA, @MES)
END
GO

-- proc_TBLAJUSTEUpdate: Update of TBLAJUSTE (_TBLAJUSTE)
CREATE PROCEDURE [proc_TBLAJUSTEUpdate]
(
    @REFERENCIA varchar(20),
    @CANTIDAD decimal(18,2),
    @BODEGA varchar(3),
    @MES varchar(6)
)
AS
BEGIN
    UPDATE [TBLAJUSTE]
    SET [CANTIDAD] = @CANTIDAD
    WHERE [REFERENCIA] = @REFERENCIA AND [BODEGA] = @BODEGA AND [MES] = @MES
END
GO

-- proc_TBLAJUSTEDelete: Delete of TBLAJUSTE (_TBLAJUSTE)
CREATE PROCEDURE [proc_TBLAJUSTEDelete]
(
    @REFERENCIA varchar(20),
    @BODEGA varchar(3),
    @MES varchar(6)
)
AS
BEGIN
    DELETE FROM [TBLAJUSTE]
    WHERE [REFERENCIA] = @REFERENCIA AND [BODEGA] = @BODEGA AND [MES] = @MES
END
GO

-- proc_TBLASIGNACIONESLoadAll: LoadAll of TBLASIGNACIONES (_TBLASIGNACIONES)
CREATE PROCEDURE [proc_TBLASIGNACIONESLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [PORCENTAJE]
    FROM [TBLASIGNACIONES]
END
GO

-- proc_TBLASIGNACIONESLoadByPrimaryKey: LoadByPrimaryKey of TBLASIGNACIONES (_TBLASIGNACIONES)
CREATE PROCEDURE [proc_TBLASIGNACIONESLoadByPrimaryKey]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [PORCENTAJE]
    FROM [TBLASIGNACIONES]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLASIGNACIONESInsert: Insert of TBLASIGNACIONES (_TBLASIGNACIONES)
CREATE PROCEDURE [proc_TBLASIGNACIONESInsert]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(4000),
    @PORCENTAJE decimal(18,2)
)
AS
BEGIN
    INSERT INTO [TBLASIGNACIONES] ([CODIGO], [NOMBRE], [PORCENTAJE])
    VALUES (@CODIGO, @NOMBRE, @PORCENTAJE)
END
GO

-- proc_TBLASIGNACIONESUpdate: Update of TBLASIGNACIONES (_TBLASIGNACIONES)
CREATE PROCEDURE [proc_TBLASIGNACIONESUpdate]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(4000),
    @PORCENTAJE decimal(18,2)
)
AS
BEGIN
    UPDATE [TBLASIGNACIONES]
    SET [NOMBRE] = @NOMBRE,
        [PORCENTAJE] = @PORCENTAJE
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLASIGNACIONESDelete: Delete of TBLASIGNACIONES (_TBLASIGNACIONES)
CREATE PROCEDURE [proc_TBLASIGNACIONESDelete]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    DELETE FROM [TBLASIGNACIONES]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLBANCOSLoadAll: LoadAll of TBLBANCOS (_TBLBANCOS)
CREATE PROCEDURE [proc_TBLBANCOSLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [SUCURSAL], [CUENTA], [MONEDA], [CUENTACONTABLE], [CHEQUERADESDE], [CHEQUERAHASTA], [NUMEROCHEQUE], [REQUIEREDOSXMIL], [ARCHIVOFORMATO]
    FROM [TBLBANCOS]
END
GO

-- proc_TBLBANCOSLoadByPrimaryKey: LoadByPrimaryKey of TBLBANCOS (_TBLBANCOS)
CREATE PROCEDURE [proc_TBLBANCOSLoadByPrimaryKey]
(
    @CODIGO varchar(2)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [SUCURSAL], [CUENTA], [MONEDA], [CUENTACONTABLE], [CHEQUERADESDE], [CHEQUERAHASTA], [NUMEROCHEQUE], [REQUIEREDOSXMIL], [ARCHIVOFORMATO]
    FROM [TBLBANCOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLBANCOSInsert: Insert of TBLBANCOS (_TBLBANCOS)
CREATE PROCEDURE [proc_TBLBANCOSInsert]
(
    @CODIGO varchar(2),
    @NOMBRE varchar(30),
    @SUCURSAL varchar(15),
    @CUENTA varchar(14),
    @MONEDA varchar(2),
    @CUENTACONTABLE varchar(20),
    @CHEQUERADESDE varchar(8),
    @CHEQUERAHASTA varchar(8),
    @NUMEROCHEQUE varchar(8),
    @REQUIEREDOSXMIL varchar(4),
    @ARCHIVOFORMATO varchar(70)
)
AS
BEGIN
    INSERT INTO [TBLBANCOS] ([CODIGO], [NOMBRE], [SUCURSAL], [CUENTA], [MONEDA], [CUENTACONTABLE], [CHEQUERADESDE], [CHEQUERAHASTA], [NUMEROCHEQUE], [REQUIEREDOSXMIL], [ARCHIVOFORMATO])
    VALUES (@CODIGO, @NOMBRE, @SUCURSAL, @CUENTA, @MONEDA, @CUENTACONTABLE, @CHEQUERADESDE, @CHEQUERAHASTA, @NUMEROCHEQUE, @REQUIEREDOSXMIL, @ARCHIVOFORMATO)
END
GO

-- proc_TBLBANCOSUpdate: Update of TBLBANCOS (_TBLBANCOS)
CREATE PROCEDURE [proc_TBLBANCOSUpdate]
(
    @CODIGO varchar(2),
    @NOMBRE varchar(30),
    @SUCURSAL varchar(15),
    @CUENTA varchar(14),
    @MONEDA varchar(2),
    @CUENTACONTABLE varchar(20),
    @CHEQUERADESDE varchar(8),
    @CHEQUERAHASTA varchar(8),
    @NUMEROCHEQUE varchar(8),
    @REQUIEREDOSXMIL varchar(4),
    @ARCHIVOFORMATO varchar(70)
)
AS
BEGIN
    UPDATE [TBLBANCOS]
    SET [NOMBRE] = @NOMBRE,
        [SUCURSAL] = @SUCURSAL,
        [CUENTA] = @CUENTA,
        [MONEDA] = @MONEDA,
        [CUENTACONTABLE] = @CUENTACONTABLE,
        [CHEQUERADESDE] = @CHEQUERADESDE,
        [CHEQUERAHASTA] = @CHEQUERAHASTA,
        [NUMEROCHEQUE] = @NUMEROCHEQUE,
        [REQUIEREDOSXMIL] = @REQUIEREDOSXMIL,
        [ARCHIVOFORMATO] = @ARCHIVOFORMATO
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLBANCOSDelete: Delete of TBLBANCOS (_TBLBANCOS)
CREATE PROCEDURE [proc_TBLBANCOSDelete]
(
    @CODIGO varchar(2)
)
AS
BEGIN
    DELETE FROM [TBLBANCOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLBODEGASLoadAll: LoadAll of TBLBODEGAS (_TBLBODEGAS)
CREATE PROCEDURE [proc_TBLBODEGASLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLBODEGAS]
END
GO

-- proc_TBLBODEGASLoadByPrimaryKey: LoadByPrimaryKey of TBLBODEGAS (_TBLBODEGAS)
CREATE PROCEDURE [proc_TBLBODEGASLoadByPrimaryKey]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLBODEGAS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLBODEGASInsert: Insert of TBLBODEGAS (_TBLBODEGAS)
CREATE PROCEDURE [proc_TBLBODEGASInsert]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(30)
)
AS
BEGIN
    INSERT INTO [TBLBODEGAS] ([CODIGO], [NOMBRE])
    VALUES (@CODIGO, @NOMBRE)
END
GO

-- proc_TBLBODEGASUpdate: Update of TBLBODEGAS (_TBLBODEGAS)
CREATE PROCEDURE [proc_TBLBODEGASUpdate]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(30)
)
AS
BEGIN
    UPDATE [TBLBODEGAS]
    SET [NOMBRE] = @NOMBRE
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLBODEGASDelete: Delete of TBLBODEGAS (_TBLBODEGAS)
CREATE PROCEDURE [proc_TBLBODEGASDelete]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    DELETE FROM [TBLBODEGAS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLCENTROSCOSTOSLoadAll: LoadAll of TBLCENTROSCOSTOS (_TBLCENTROSCOSTOS)
CREATE PROCEDURE [proc_TBLCENTROSCOSTOSLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLCENTROSCOSTOS]
END
GO

-- proc_TBLCENTROSCOSTOSLoadByPrimaryKey: LoadByPrimaryKey of TBLCENTROSCOSTOS (_TBLCENTROSCOSTOS)
CREATE PROCEDURE [proc_TBLCENTROSCOSTOSLoadByPrimaryKey]
(
    @CODIGO varchar(20)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLCENTROSCOSTOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLCENTROSCOSTOSInsert: Insert of TBLCENTROSCOSTOS (_TBLCENTROSCOSTOS)
CREATE PROCEDURE [proc_TBLCENTROSCOSTOSInsert]
(
    @CODIGO varchar(20),
    @NOMBRE varchar(30)
)
AS
BEGIN
    INSERT INTO [TBLCENTROSCOSTOS] ([CODIGO], [NOMBRE])
    VALUES (@CODIGO, @NOMBRE)
END
GO

-- proc_TBLCENTROSCOSTOSUpdate: Update of TBLCENTROSCOSTOS (_TBLCENTROSCOSTOS)
CREATE PROCEDURE [proc_TBLCENTROSCOSTOSUpdate]
(
    @CODIGO varchar(20),
    @NOMBRE varchar(30)
)
AS
BEGIN
    UPDATE [TBLCENTROSCOSTOS]
    SET [NOMBRE] = @NOMBRE
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLCENTROSCOSTOSDelete: Delete of TBLCENTROSCOSTOS (_TBLCENTROSCOSTOS)
CREATE PROCEDURE [proc_TBLCENTROSCOSTOSDelete]
(
    @CODIGO varchar(20)
)
AS
BEGIN
    DELETE FROM [TBLCENTROSCOSTOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLCLIENTESNLoadAll: LoadAll of TBLCLIENTESN (_TBLCLIENTESN)
CREATE PROCEDURE [proc_TBLCLIENTESNLoadAll]
AS
BEGIN
    SELECT [NIT], [ZONA], [RAZONSOCIAL], [SEXO], [CONTACTO], [DIRECCION], [CIUDAD], [TELEFONOS], [TELEFONOS2], [FAX], [EMAIL], [PLAZOCREDITO], [CUPOASIGNADO], [PRECIOVENTA], [DESCUENTO], [ACTIVO], [VENDEDOR], [GRANCONTRIBUYENTE], [RETENEDORFUENTE], [RETENEDORICA], [CUENTACONTABLE], [REGIMENCOMUN], [REGIMENSIMPLIFICADO], [DIRECCIONENTREGA], [CLASIFICACION], [OBSERVACIONES], [PAIS], [TIPOCLIENTE], [LOCALIZACION], [PERSONA], [SECTOR], [FECHANACIMIENTO], [CODIGOCIUDAD], [CATEGORIA], [CIUDADENTREGA], [TIPODOCUMENTO], [APELLIDO1], [APELLIDO2], [NOMBRE1], [NOMBRE2], [DV], [SIMPLIFICADO], [AUTORETENEDOR], [DEPARTAMENTO], [CODMEDIOSMAGNETICOS], [NOMBRECIUDAD], [FECHACREACION], [CONTADO]
    FROM [TBLCLIENTESN]
END
GO

-- proc_TBLCLIENTESNLoadByPrimaryKey: LoadByPrimaryKey of TBLCLIENTESN (_TBLCLIENTESN)
CREATE PROCEDURE [proc_TBLCLIENTESNLoadByPrimaryKey]
(
    @NIT varchar(20)
)
AS
BEGIN
    SELECT [NIT], [ZONA], [RAZONSOCIAL], [SEXO], [CONTACTO], [DIRECCION], [CIUDAD], [TELEFONOS], [TELEFONOS2], [FAX], [EMAIL], [PLAZOCREDITO], [CUPOASIGNADO], [PRECIOVENTA], [DESCUENTO], [ACTIVO], [VENDEDOR], [GRANCONTRIBUYENTE], [RETENEDORFUENTE], [RETENEDORICA], [CUENTACONTABLE], [REGIMENCOMUN], [REGIMENSIMPLIFICADO], [DIRECCIONENTREGA], [CLASIFICACION], [OBSERVACIONES], [PAIS], [TIPOCLIENTE], [LOCALIZACION], [PERSONA], [SECTOR], [FECHANACIMIENTO], [CODIGOCIUDAD], [CATEGORIA], [CIUDADENTREGA], [TIPODOCUMENTO], [APELLIDO1], [APELLIDO2], [NOMBRE1], [NOMBRE2], [DV], [SIMPLIFICADO], [AUTORETENEDOR], [DEPARTAMENTO], [CODMEDIOSMAGNETICOS], [NOMBRECIUDAD], [FECHACREACION], [CONTADO]
    FROM [TBLCLIENTESN]
    WHERE [NIT] = @NIT
END
GO

-- proc_TBLCLIENTESNInsert: Insert of TBLCLIENTESN (_TBLCLIENTESN)
CREATE PROCEDURE [proc_TBLCLIENTESNInsert]
(
    @NIT varchar(20),
    @ZONA varchar(3),
    @RAZONSOCIAL varchar(60),
    @SEXO varchar(1),
    @CONTACTO varchar(30),
    @DIRECCION varchar(40),
    @CIUDAD varchar(30),
    @TELEFONOS varchar(4000),
    @TELEFONOS2 varchar(4000),
    @FAX varchar(7),
    @EMAIL varchar(60),
    @PLAZOCREDITO int,
    @CUPOASIGNADO decimal(18,2),
    @PRECIOVENTA int,
    @DESCUENTO decimal(18,2),
    @ACTIVO int,
    @VENDEDOR varchar(4),
    @GRANCONTRIBUYENTE int,
    @RETENEDORFUENTE int,
    @RETENEDORICA int,
    @CUENTACONTABLE varchar(20),
    @REGIMENCOMUN int,
    @REGIMENSIMPLIFICADO int,
    @DIRECCIONENTREGA varchar(30),
    @CLASIFICACION decimal(18,2),
    @OBSERVACIONES varchar(78),
    @PAIS varchar(20),
    @TIPOCLIENTE decimal(18,2),
    @LOCALIZACION varchar(5),
    @PERSONA varchar(5),
    @SECTOR varchar(5),
    @FECHANACIMIENTO datetime,
    @CODIGOCIUDAD varchar(5),
    @CATEGORIA varchar(5),
    @CIUDADENTREGA varchar(18),
    @TIPODOCUMENTO int,
    @APELLIDO1 varchar(30),
    @APELLIDO2 varchar(30),
    @NOMBRE1 varchar(30),
    @NOMBRE2 varchar(30),
    @DV varchar(1),
    @SIMPLIFICADO int,
    @AUTORETENEDOR int,
    @DEPARTAMENTO varchar(4000),
    @CODMEDIOSMAGNETICOS varchar(20),
    @NOMBRECIUDAD varchar(30),
    @FECHACREACION datetime,
    @CONTADO int
)
AS
BEGIN
    INSERT INTO [TBLCLIENTESN] ([NIT], [ZONA], [RAZONSOCIAL], [SEXO], [CONTACTO], [DIRECCION], [CIUDAD], [TELEFONOS], [TELEFONOS2], [FAX], [EMAIL], [PLAZOCREDITO], [CUPOASIGNADO], [PRECIOVENTA], [DESCUENTO], [ACTIVO], [VENDEDOR], [GRANCONTRIBUYENTE], [RETENEDORFUENTE], [RETENEDORICA], [CUENTACONTABLE], [REGIMENCOMUN], [REGIMENSIMPLIFICADO], [DIRECCIONENTREGA], [CLASIFICACION], [OBSERVACIONES], [PAIS], [TIPOCLIENTE], [LOCALIZACION], [PERSONA], [SECTOR], [FECHANACIMIENTO], [CODIGOCIUDAD], [CATEGORIA], [CIUDADENTREGA], [TIPODOCUMENTO], [APELLIDO1], [APELLIDO2], [NOMBRE1], [NOMBRE2], [DV], [SIMPLIFICADO], [AUTORETENEDOR], [DEPARTAMENTO], [CODMEDIOSMAGNETICOS], [NOMBRECIUDAD], [FECHACREACION], [CONTADO])
    VALUES (@NIT, @ZONA, @RAZONSOCIAL, @SEXO, @CONTACTO, @DIRECCION, @CIUDAD, @TELEFONOS, @TELEFONOS2, @FAX, @EMAIL, @PLAZOCREDITO, @CUPOASIGNADO, @PRECIOVENTA, @DESCUENTO, @ACTIVO, @VENDEDOR, @GRANCONTRIBUYENTE, @RETENEDORFUENTE, @RETENEDORICA, @CUENTACONTABLE, @REGIMENCOMUN, @REGIMENSIMPLIFICADO, @DIRECCIONENTREGA, @CLASIFICACION, @OBSERVACIONES, @PAIS, @TIPOCLIENTE, @LOCALIZACION, @PERSONA, @SECTOR, @FECHANACIMIENTO, @CODIGOCIUDAD, @CATEGORIA, @CIUDADENTREGA, @TIPODOCUMENTO, @APELLIDO1, @APELLIDO2, @NOMBRE1, @NOMBRE2, @DV, @SIMPLIFICADO, @AUTORETENEDOR, @DEPARTAMENTO, @CODMEDIOSMAGNETICOS, @NOMBRECIUDAD, @FECHACREACION, @CONTADO)
END
GO

-- proc_TBLCLIENTESNUpdate: Update of TBLCLIENTESN (_TBLCLIENTESN)
CREATE PROCEDURE [proc_TBLCLIENTESNUpdate]
(
    @NIT varchar(20),
    @ZONA varchar(3),
    @RAZONSOCIAL varchar(60),
    @SEXO varchar(1),
    @CONTACTO varchar(30),
    @DIRECCION varchar(40),
    @CIUDAD varchar(30),
    @TELEFONOS varchar(4000),
    @TELEFONOS2 varchar(4000),
    @FAX varchar(7),
    @EMAIL varchar(60),
    @PLAZOCREDITO int,
    @CUPOASIGNADO decimal(18,2),
    @PRECIOVENTA int,
    @DESCUENTO decimal(18,2),
    @ACTIVO int,
    @VENDEDOR varchar(4),
    @GRANCONTRIBUYENTE int,
    @RETENEDORFUENTE int,
    @RETENEDORICA int,
    @CUENTACONTABLE varchar(20),
    @REGIMENCOMUN int,
    @REGIMENSIMPLIFICADO int,
    @DIRECCIONENTREGA varchar(30),
    @CLASIFICACION decimal(18,2),
    @OBSERVACIONES varchar(78),
    @PAIS varchar(20),
    @TIPOCLIENTE decimal(18,2),
    @LOCALIZACION varchar(5),
    @PERSONA varchar(5),
    @SECTOR varchar(5),
    @FECHANACIMIENTO datetime,
    @CODIGOCIUDAD varchar(5),
    @CATEGORIA varchar(5),
    @CIUDADENTREGA varchar(18),
    @TIPODOCUMENTO int,
    @APELLIDO1 varchar(30),
    @APELLIDO2 varchar(30),
    @NOMBRE1 varchar(30),
    @NOMBRE2 varchar(30),
    @DV varchar(1),
    @SIMPLIFICADO int,
    @AUTORETENEDOR int,
    @DEPARTAMENTO varchar(4000),
    @CODMEDIOSMAGNETICOS varchar(20),
    @NOMBRECIUDAD varchar(30),
    @FECHACREACION datetime,
    @CONTADO int
)
AS
BEGIN
    UPDATE [TBLCLIENTESN]
    SET [ZONA] = @ZONA,
        [RAZONSOCIAL] = @RAZONSOCIAL,
        [SEXO] = @SEXO,
        [CONTACTO] = @CONTACTO,
        [DIRECCION] = @DIRECCION,
        [CIUDAD] = @CIUDAD,
        [TELEFONOS] = @TELEFONOS,
        [TELEFONOS2] = @TELEFONOS2,
        [FAX] = @FAX,
        [EMAIL] = @EMAIL,
        [PLAZOCREDITO] = @PLAZOCREDITO,
        [CUPOASIGNADO] = @CUPOASIGNADO,
        [PRECIOVENTA] = @PRECIOVENTA,
        [DESCUENTO] = @DESCUENTO,
        [ACTIVO] = @ACTIVO,
        [VENDEDOR] = @VENDEDOR,
        [GRANCONTRIBUYENTE] = @GRANCONTRIBUYENTE,
        [RETENEDORFUENTE] = @RETENEDORFUENTE,
        [RETENEDORICA] = @RETENEDORICA,
        [CUENTACONTABLE] = @CUENTACONTABLE,
        [REGIMENCOMUN] = @REGIMENCOMUN,
        [REGIMENSIMPLIFICADO] = @REGIMENSIMPLIFICADO,
        [DIRECCIONENTREGA] = @DIRECCIONENTREGA,
        [CLASIFICACION] = @CLASIFICACION,
        [OBSERVACIONES] = @OBSERVACIONES,
        [PAIS] = @PAIS,
        [TIPOCLIENTE] = @TIPOCLIENTE,
        [LOCALIZACION] = @LOCALIZACION,
        [PERSONA] = @PERSONA,
        [SECTOR] = @SECTOR,
        [FECHANACIMIENTO] = @FECHANACIMIENTO,
        [CODIGOCIUDAD] = @CODIGOCIUDAD,
        [CATEGORIA] = @CATEGORIA,
        [CIUDADENTREGA] = @CIUDADENTREGA,
        [TIPODOCUMENTO] = @TIPODOCUMENTO,
        [APELLIDO1] = @APELLIDO1,
        [APELLIDO2] = @APELLIDO2,
        [NOMBRE1] = @NOMBRE1,
        [NOMBRE2] = @NOMBRE2,
        [DV] = @DV,
        [SIMPLIFICADO] = @SIMPLIFICADO,
        [AUTORETENEDOR] = @AUTORETENEDOR,
        [DEPARTAMENTO] = @DEPARTAMENTO,
        [CODMEDIOSMAGNETICOS] = @CODMEDIOSMAGNETICOS,
        [NOMBRECIUDAD] = @NOMBRECIUDAD,
        [FECHACREACION] = @FECHACREACION,
        [CONTADO] = @CONTADO
    WHERE [NIT] = @NIT
END
GO

-- proc_TBLCLIENTESNDelete: Delete of TBLCLIENTESN (_TBLCLIENTESN)
CREATE PROCEDURE [proc_TBLCLIENTESNDelete]
(
    @NIT varchar(20)
)
AS
BEGIN
    DELETE FROM [TBLCLIENTESN]
    WHERE [NIT] = @NIT
END
GO

-- proc_TBLCOLORESLoadAll: LoadAll of TBLCOLORES (_TBLCOLORES)
CREATE PROCEDURE [proc_TBLCOLORESLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [ASIGNACION]
    FROM [TBLCOLORES]
END
GO

-- proc_TBLCOLORESLoadByPrimaryKey: LoadByPrimaryKey of TBLCOLORES (_TBLCOLORES)
CREATE PROCEDURE [proc_TBLCOLORESLoadByPrimaryKey]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [ASIGNACION]
    FROM [TBLCOLORES]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLCOLORESInsert: Insert of TBLCOLORES (_TBLCOLORES)
CREATE PROCEDURE [proc_TBLCOLORESInsert]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(30),
    @ASIGNACION varchar(4000)
)
AS
BEGIN
    INSERT INTO [TBLCOLORES] ([CODIGO], [NOMBRE], [ASIGNACION])
    VALUES (@CODIGO, @NOMBRE, @ASIGNACION)
END
GO

-- proc_TBLCOLORESUpdate: Update of TBLCOLORES (_TBLCOLORES)
CREATE PROCEDURE [proc_TBLCOLORESUpdate]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(30),
    @ASIGNACION varchar(4000)
)
AS
BEGIN
    UPDATE [TBLCOLORES]
    SET [NOMBRE] = @NOMBRE,
        [ASIGNACION] = @ASIGNACION
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLCOLORESDelete: Delete of TBLCOLORES (_TBLCOLORES)
CREATE PROCEDURE [proc_TBLCOLORESDelete]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    DELETE FROM [TBLCOLORES]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TblComandasLoadAll: LoadAll of TblComandas (_TblComandas)
CREATE PROCEDURE [proc_TblComandasLoadAll]
AS
BEGIN
    SELECT [id], [Impresora], [FormatoImpresion]
    FROM [TblComandas]
END
GO

-- proc_TblComandasLoadByPrimaryKey: LoadByPrimaryKey of TblComandas (_TblComandas)
CREATE PROCEDURE [proc_TblComandasLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [id], [Impresora], [FormatoImpresion]
    FROM [TblComandas]
    WHERE [id] = @Id
END
GO

-- proc_TblComandasInsert: Insert of TblComandas (_TblComandas)
CREATE PROCEDURE [proc_TblComandasInsert]
(
    @Id int OUTPUT,
    @Impresora varchar(4000),
    @FormatoImpresion varchar(4000)
)
AS
BEGIN
    INSERT INTO [TblComandas] ([Impresora], [FormatoImpresion])
    VALUES (@Impresora, @FormatoImpresion)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_TblComandasUpdate: Update of TblComandas (_TblComandas)
CREATE PROCEDURE [proc_TblComandasUpdate]
(
    @Id int,
    @Impresora varchar(4000),
    @FormatoImpresion varchar(4000)
)
AS
BEGIN
    UPDATE [TblComandas]
    SET [Impresora] = @Impresora,
        [FormatoImpresion] = @FormatoImpresion
    WHERE [id] = @Id
END
GO

-- proc_TblComandasDelete: Delete of TblComandas (_TblComandas)
CREATE PROCEDURE [proc_TblComandasDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [TblComandas]
    WHERE [id] = @Id
END
GO

-- proc_TBLCOMPRASLoadAll: LoadAll of TBLCOMPRAS (_TBLCOMPRAS)
CREATE PROCEDURE [proc_TBLCOMPRASLoadAll]
AS
BEGIN
    SELECT [NUMERO], [ESPERA], [MES], [ANULADO], [FECHA], [VENCIMIENTO], [FACTURA], [NIT], [BODEGA], [VALOR], [DESCUENTO], [IVA], [CODIGORETENCION], [RETEFUENTE], [ANTICIPOIVA], [RETENCIONICA], [FECHACREACION], [CLAVEUSUARIO], [TRASLADOGM], [RETENCIONIVA], [BASEIVA], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA]
    FROM [TBLCOMPRAS]
END
GO

-- proc_TBLCOMPRASLoadByPrimaryKey: LoadByPrimaryKey of TBLCOMPRAS (_TBLCOMPRAS)
CREATE PROCEDURE [proc_TBLCOMPRASLoadByPrimaryKey]
(
    @NUMERO int
)
AS
BEGIN
    SELECT [NUMERO], [ESPERA], [MES], [ANULADO], [FECHA], [VENCIMIENTO], [FACTURA], [NIT], [BODEGA], [VALOR], [DESCUENTO], [IVA], [CODIGORETENCION], [RETEFUENTE], [ANTICIPOIVA], [RETENCIONICA], [FECHACREACION], [CLAVEUSUARIO], [TRASLADOGM], [RETENCIONIVA], [BASEIVA], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA]
    FROM [TBLCOMPRAS]
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLCOMPRASInsert: Insert of TBLCOMPRAS (_TBLCOMPRAS)
CREATE PROCEDURE [proc_TBLCOMPRASInsert]
(
    @NUMERO int OUTPUT,
    @ESPERA int,
    @MES varchar(6),
    @ANULADO int,
    @FECHA datetime,
    @VENCIMIENTO datetime,
    @FACTURA varchar(12),
    @NIT varchar(20),
    @BODEGA varchar(3),
    @VALOR decimal(18,2),
    @DESCUENTO decimal(18,2),
    @IVA decimal(18,2),
    @CODIGORETENCION varchar(2),
    @RETEFUENTE decimal(18,2),
    @ANTICIPOIVA decimal(18,2),
    @RETENCIONICA decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO varchar(8),
    @TRASLADOGM int,
    @RETENCIONIVA decimal(18,2),
    @BASEIVA decimal(18,2),
    @DOCUMENTO varchar(12),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA varchar(3)
)
AS
BEGIN
    INSERT INTO [TBLCOMPRAS] ([ESPERA], [MES], [ANULADO], [FECHA], [VENCIMIENTO], [FACTURA], [NIT], [BODEGA], [VALOR], [DESCUENTO], [IVA], [CODIGORETENCION], [RETEFUENTE], [ANTICIPOIVA], [RETENCIONICA], [FECHACREACION], [CLAVEUSUARIO], [TRASLADOGM], [RETENCIONIVA], [BASEIVA], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA])
    VALUES (@ESPERA, @MES, @ANULADO, @FECHA, @VENCIMIENTO, @FACTURA, @NIT, @BODEGA, @VALOR, @DESCUENTO, @IVA, @CODIGORETENCION, @RETEFUENTE, @ANTICIPOIVA, @RETENCIONICA, @FECHACREACION, @CLAVEUSUARIO, @TRASLADOGM, @RETENCIONIVA, @BASEIVA, @DOCUMENTO, @NUM_DOC_ESPERA, @ZONA)
    SET @NUMERO = SCOPE_IDENTITY()
END
GO

-- proc_TBLCOMPRASUpdate: Update of TBLCOMPRAS (_TBLCOMPRAS)
CREATE PROCEDURE [proc_TBLCOMPRASUpdate]
(
    @NUMERO int,
    @ESPERA int,
    @MES varchar(6),
    @ANULADO int,
    @FECHA datetime,
    @VENCIMIENTO datetime,
    @FACTURA varchar(12),
    @NIT varchar(20),
    @BODEGA varchar(3),
    @VALOR decimal(18,2),
    @DESCUENTO decimal(18,2),
    @IVA decimal(18,2),
    @CODIGORETENCION varchar(2),
    @RETEFUENTE decimal(18,2),
    @ANTICIPOIVA decimal(18,2),
    @RETENCIONICA decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO varchar(8),
    @TRASLADOGM int,
    @RETENCIONIVA decimal(18,2),
    @BASEIVA decimal(18,2),
    @DOCUMENTO varchar(12),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA varchar(3)
)
AS
BEGIN
    UPDATE [TBLCOMPRAS]
    SET [ESPERA] = @ESPERA,
        [MES] = @MES,
        [ANULADO] = @ANULADO,
        [FECHA] = @FECHA,
        [VENCIMIENTO] = @VENCIMIENTO,
        [FACTURA] = @FACTURA,
        [NIT] = @NIT,
        [BODEGA] = @BODEGA,
        [VALOR] = @VALOR,
        [DESCUENTO] = @DESCUENTO,
        [IVA] = @IVA,
        [CODIGORETENCION] = @CODIGORETENCION,
        [RETEFUENTE] = @RETEFUENTE,
        [ANTICIPOIVA] = @ANTICIPOIVA,
        [RETENCIONICA] = @RETENCIONICA,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADOGM] = @TRASLADOGM,
        [RETENCIONIVA] = @RETENCIONIVA,
        [BASEIVA] = @BASEIVA,
        [DOCUMENTO] = @DOCUMENTO,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLCOMPRASDelete: Delete of TBLCOMPRAS (_TBLCOMPRAS)
CREATE PROCEDURE [proc_TBLCOMPRASDelete]
(
    @NUMERO int
)
AS
BEGIN
    DELETE FROM [TBLCOMPRAS]
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLCOMPROBANTESLoadAll: LoadAll of TBLCOMPROBANTES (_TBLCOMPROBANTES)
CREATE PROCEDURE [proc_TBLCOMPROBANTESLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [IDENTIFICADOR]
    FROM [TBLCOMPROBANTES]
END
GO

-- proc_TBLCOMPROBANTESLoadByPrimaryKey: LoadByPrimaryKey of TBLCOMPROBANTES (_TBLCOMPROBANTES)
CREATE PROCEDURE [proc_TBLCOMPROBANTESLoadByPrimaryKey]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [IDENTIFICADOR]
    FROM [TBLCOMPROBANTES]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLCOMPROBANTESInsert: Insert of TBLCOMPROBANTES (_TBLCOMPROBANTES)
CREATE PROCEDURE [proc_TBLCOMPROBANTESInsert]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(30),
    @IDENTIFICADOR varchar(20)
)
AS
BEGIN
    INSERT INTO [TBLCOMPROBANTES] ([CODIGO], [NOMBRE], [IDENTIFICADOR])
    VALUES (@CODIGO, @NOMBRE, @IDENTIFICADOR)
END
GO

-- proc_TBLCOMPROBANTESUpdate: Update of TBLCOMPROBANTES (_TBLCOMPROBANTES)
CREATE PROCEDURE [proc_TBLCOMPROBANTESUpdate]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(30),
    @IDENTIFICADOR varchar(20)
)
AS
BEGIN
    UPDATE [TBLCOMPROBANTES]
    SET [NOMBRE] = @NOMBRE,
        [IDENTIFICADOR] = @IDENTIFICADOR
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLCOMPROBANTESDelete: Delete of TBLCOMPROBANTES (_TBLCOMPROBANTES)
CREATE PROCEDURE [proc_TBLCOMPROBANTESDelete]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    DELETE FROM [TBLCOMPROBANTES]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLCONSECUTIVOSLoadAll: LoadAll of TBLCONSECUTIVOS (_TBLCONSECUTIVOS)
CREATE PROCEDURE [proc_TBLCONSECUTIVOSLoadAll]
AS
BEGIN
    SELECT [codigo], [documento], [descripcion], [prefijo], [inicial], [resolucion], [fecha], [desde], [hasta], [post], [sql], [timestamp_column], [bandera], [formatoimpresion]
    FROM [TBLCONSECUTIVOS]
END
GO

-- proc_TBLCONSECUTIVOSLoadByPrimaryKey: LoadByPrimaryKey of TBLCONSECUTIVOS (_TBLCONSECUTIVOS)
CREATE PROCEDURE [proc_TBLCONSECUTIVOSLoadByPrimaryKey]
(
    @Codigo char(3)
)
AS
BEGIN
    SELECT [codigo], [documento], [descripcion], [prefijo], [inicial], [resolucion], [fecha], [desde], [hasta], [post], [sql], [timestamp_column], [bandera], [formatoimpresion]
    FROM [TBLCONSECUTIVOS]
    WHERE [codigo] = @Codigo
END
GO

-- proc_TBLCONSECUTIVOSInsert: Insert of TBLCONSECUTIVOS (_TBLCONSECUTIVOS)
CREATE PROCEDURE [proc_TBLCONSECUTIVOSInsert]
(
    @Codigo char(3),
    @Documento int,
    @Descripcion char(30),
    @Prefijo varchar(4),
    @Inicial varchar(8),
    @Resolucion varchar(10),
    @Fecha datetime,
    @Desde varchar(8),
    @Hasta varchar(8),
    @Post int,
    @Sql text,
    @Timestamp_column timestamp OUTPUT,
    @Bandera int,
    @Formatoimpresion varchar(4000)
)
AS
BEGIN
    INSERT INTO [TBLCONSECUTIVOS] ([codigo], [documento], [descripcion], [prefijo], [inicial], [resolucion], [fecha], [desde], [hasta], [post], [sql], [bandera], [formatoimpresion])
    VALUES (@Codigo, @Documento, @Descripcion, @Prefijo, @Inicial, @Resolucion, @Fecha, @Desde, @Hasta, @Post, @Sql, @Bandera, @Formatoimpresion)
END
GO

-- proc_TBLCONSECUTIVOSUpdate: Update of TBLCONSECUTIVOS (_TBLCONSECUTIVOS)
CREATE PROCEDURE [proc_TBLCONSECUTIVOSUpdate]
(
    @Codigo char(3),
    @Documento int,
    @Descripcion char(30),
    @Prefijo varchar(4),
    @Inicial varchar(8),
    @Resolucion varchar(10),
    @Fecha datetime,
    @Desde varchar(8),
    @Hasta varchar(8),
    @Post int,
    @Sql text,
    @Timestamp_column timestamp OUTPUT,
    @Bandera int,
    @Formatoimpresion varchar(4000)
)
AS
BEGIN
    UPDATE [TBLCONSECUTIVOS]
    SET [documento] = @Documento,
        [descripcion] = @Descripcion,
        [prefijo] = @Prefijo,
        [inicial] = @Inicial,
        [resolucion] = @Resolucion,
        [fecha] = @Fecha,
        [desde] = @Desde,
        [hasta] = @Hasta,
        [post] = @Post,
        [sql] = @Sql,
        [bandera] = @Bandera,
        [formatoimpresion] = @Formatoimpresion
    WHERE [codigo] = @Codigo
END
GO

-- proc_TBLCONSECUTIVOSDelete: Delete of TBLCONSECUTIVOS (_TBLCONSECUTIVOS)
CREATE PROCEDURE [proc_TBLCONSECUTIVOSDelete]
(
    @Codigo char(3)
)
AS
BEGIN
    DELETE FROM [TBLCONSECUTIVOS]
    WHERE [codigo] = @Codigo
END
GO

-- proc_TBLCOSTOSLoadAll: LoadAll of TBLCOSTOS (_TBLCOSTOS)
CREATE PROCEDURE [proc_TBLCOSTOSLoadAll]
AS
BEGIN
    SELECT [ID], [BODEGA], [REFERENCIA], [CANTIDAD], [COSTO], [COSTOPONDERADO], [FECHA], [DOCUMENTO]
    FROM [TBLCOSTOS]
END
GO

-- proc_TBLCOSTOSLoadByPrimaryKey: LoadByPrimaryKey of TBLCOSTOS (_TBLCOSTOS)
CREATE PROCEDURE [proc_TBLCOSTOSLoadByPrimaryKey]
(
    @ID int
)
AS
BEGIN
    SELECT [ID], [BODEGA], [REFERENCIA], [CANTIDAD], [COSTO], [COSTOPONDERADO], [FECHA], [DOCUMENTO]
    FROM [TBLCOSTOS]
    WHERE [ID] = @ID
END
GO

-- proc_TBLCOSTOSInsert: Insert of TBLCOSTOS (_TBLCOSTOS)
CREATE PROCEDURE [proc_TBLCOSTOSInsert]
(
    @ID int OUTPUT,
    @BODEGA varchar(3),
    @REFERENCIA varchar(20),
    @CANTIDAD decimal(18,2),
    @COSTO decimal(18,2),
    @COSTOPONDERADO decimal(18,2),
    @FECHA datetime,
    @DOCUMENTO varchar(20)
)
AS
BEGIN
    INSERT INTO [TBLCOSTOS] ([BODEGA], [REFERENCIA], [CANTIDAD], [COSTO], [COSTOPONDERADO], [FECHA], [DOCUMENTO])
    VALUES (@BODEGA, @REFERENCIA, @CANTIDAD, @COSTO, @COSTOPONDERADO, @FECHA, @DOCUMENTO)
    SET @ID = SCOPE_IDENTITY()
END
GO

-- proc_TBLCOSTOSUpdate: Update of TBLCOSTOS (_TBLCOSTOS)
CREATE PROCEDURE [proc_TBLCOSTOSUpdate]
(
    @ID int,
    @BODEGA varchar(3),
    @REFERENCIA varchar(20),
    @CANTIDAD decimal(18,2),
    @COSTO decimal(18,2),
    @COSTOPONDERADO decimal(18,2),
    @FECHA datetime,
    @DOCUMENTO varchar(20)
)
AS
BEGIN
    UPDATE [TBLCOSTOS]
    SET [BODEGA] = @BODEGA,
        [REFERENCIA] = @REFERENCIA,
        [CANTIDAD] = @CANTIDAD,
        [COSTO] = @COSTO,
        [COSTOPONDERADO] = @COSTOPONDERADO,
        [FECHA] = @FECHA,
        [DOCUMENTO] = @DOCUMENTO
    WHERE [ID] = @ID
END
GO

-- proc_TBLCOSTOSDelete: Delete of TBLCOSTOS (_TBLCOSTOS)
CREATE PROCEDURE [proc_TBLCOSTOSDelete]
(
    @ID int
)
AS
BEGIN
    DELETE FROM [TBLCOSTOS]
    WHERE [ID] = @ID
END
GO

-- proc_TBLCUENTASXCOBRARLoadAll: LoadAll of TBLCUENTASXCOBRAR (_TBLCUENTASXCOBRAR)
CREATE PROCEDURE [proc_TBLCUENTASXCOBRARLoadAll]
AS
BEGIN
    SELECT [numero], [zona], [mes], [anulado], [nit], [fecha], [vencimiento], [vendedor], [valor], [saldo_ini_mes], [debitos], [creditos], [saldo_inicial], [cuentacontable], [TasaCambio], [FECHACREACION]
    FROM [TBLCUENTASXCOBRAR]
END
GO

-- proc_TBLCUENTASXCOBRARLoadByPrimaryKey: LoadByPrimaryKey of TBLCUENTASXCOBRAR (_TBLCUENTASXCOBRAR)
CREATE PROCEDURE [proc_TBLCUENTASXCOBRARLoadByPrimaryKey]
(
    @Numero char(12),
    @Mes char(6)
)
AS
BEGIN
    SELECT [numero], [zona], [mes], [anulado], [nit], [fecha], [vencimiento], [vendedor], [valor], [saldo_ini_mes], [debitos], [creditos], [saldo_inicial], [cuentacontable], [TasaCambio], [FECHACREACION]
    FROM [TBLCUENTASXCOBRAR]
    WHERE [numero] = @Numero AND [mes] = @Mes
END
GO

-- proc_TBLCUENTASXCOBRARInsert: Insert of TBLCUENTASXCOBRAR (_TBLCUENTASXCOBRAR)
CREATE PROCEDURE [proc_TBLCUENTASXCOBRARInsert]
(
    @Numero char(12),
    @Zona char(3),
    @Mes char(6),
    @Anulado int,
    @Nit char(20),
    @Fecha datetime,
    @Vencimiento datetime,
    @Vendedor char(4),
    @Valor decimal(18,2),
    @Saldo_ini_mes decimal(18,2),
    @Debitos decimal(18,2),
    @Creditos decimal(18,2),
    @Saldo_inicial int,
    @Cuentacontable varchar(20),
    @TasaCambio decimal(18,2),
    @FECHACREACION datetime
)
AS
BEGIN
    INSERT INTO [TBLCUENTASXCOBRAR] ([numero], [zona], [mes], [anulado], [nit], [fecha], [vencimiento], [vendedor], [valor], [saldo_ini_mes], [debitos], [creditos], [saldo_inicial], [cuentacontable], [TasaCambio], [FECHACREACION])
    VALUES (@Numero, @Zona, @Mes, @Anulado, @Nit, @Fecha, @Vencimiento, @Vendedor, @Valor, @Saldo_ini_mes, @Debitos, @Creditos, @Saldo_inicial, @Cuentacontable, @TasaCambio, @FECHACREACION)
END
GO

-- proc_TBLCUENTASXCOBRARUpdate: Update of TBLCUENTASXCOBRAR (_TBLCUENTASXCOBRAR)
CREATE PROCEDURE [proc_TBLCUENTASXCOBRARUpdate]
(
    @Numero char(12),
    @Zona char(3),
    @Mes char(6),
    @Anulado int,
    @Nit char(20),
    @Fecha datetime,
    @Vencimiento datetime,
    @Vendedor char(4),
    @Valor decimal(18,2),
    @Saldo_ini_mes decimal(18,2),
    @Debitos decimal(18,2),
    @Creditos decimal(18,2),
    @Saldo_inicial int,
    @Cuentacontable varchar(20),
    @TasaCambio decimal(18,2),
    @FECHACREACION datetime
)
AS
BEGIN
    UPDATE [TBLCUENTASXCOBRAR]
    SET [zona] = @Zona,
        [anulado] = @Anulado,
        [nit] = @Nit,
        [fecha] = @Fecha,
        [vencimiento] = @Vencimiento,
        [vendedor] = @Vendedor,
        [valor] = @Valor,
        [saldo_ini_mes] = @Saldo_ini_mes,
        [debitos] = @Debitos,
        [creditos] = @Creditos,
        [saldo_inicial] = @Saldo_inicial,
        [cuentacontable] = @Cuentacontable,
        [TasaCambio] = @TasaCambio,
        [FECHACREACION] = @FECHACREACION
    WHERE [numero] = @Numero AND [mes] = @Mes
END
GO

-- proc_TBLCUENTASXCOBRARDelete: Delete of TBLCUENTASXCOBRAR (_TBLCUENTASXCOBRAR)
CREATE PROCEDURE [proc_TBLCUENTASXCOBRARDelete]
(
    @Numero char(12),
    @Mes char(6)
)
AS
BEGIN
    DELETE FROM [TBLCUENTASXCOBRAR]
    WHERE [numero] = @Numero AND [mes] = @Mes
END
GO

-- proc_TBLCUENTASXPAGARLoadAll: LoadAll of TBLCUENTASXPAGAR (_TBLCUENTASXPAGAR)
CREATE PROCEDURE [proc_TBLCUENTASXPAGARLoadAll]
AS
BEGIN
    SELECT [numero], [documento], [mes], [anulado], [nit], [zona], [fecha], [vencimiento], [valor], [saldo_ini_mes], [debitos], [creditos], [gasto], [saldo_inicial], [cuentacontable], [TasaCambio], [FECHACREACION]
    FROM [TBLCUENTASXPAGAR]
END
GO

-- proc_TBLCUENTASXPAGARLoadByPrimaryKey: LoadByPrimaryKey of TBLCUENTASXPAGAR (_TBLCUENTASXPAGAR)
CREATE PROCEDURE [proc_TBLCUENTASXPAGARLoadByPrimaryKey]
(
    @Numero char(12),
    @Mes char(6),
    @Nit char(20)
)
AS
BEGIN
    SELECT [numero], [documento], [mes], [anulado], [nit], [zona], [fecha], [vencimiento], [valor], [saldo_ini_mes], [debitos], [creditos], [gasto], [saldo_inicial], [cuentacontable], [TasaCambio], [FECHACREACION]
    FROM [TBLCUENTASXPAGAR]
    WHERE [numero] = @Numero AND [mes] = @Mes AND [nit] = @Nit
END
GO

-- proc_TBLCUENTASXPAGARInsert: Insert of TBLCUENTASXPAGAR (_TBLCUENTASXPAGAR)
CREATE PROCEDURE [proc_TBLCUENTASXPAGARInsert]
(
    @Numero char(12),
    @Documento char(12),
    @Mes char(6),
    @Anulado int,
    @Nit char(20),
    @Zona char(3),
    @Fecha datetime,
    @Vencimiento datetime,
    @Valor decimal(18,2),
    @Saldo_ini_mes decimal(18,2),
    @Debitos decimal(18,2),
    @Creditos decimal(18,2),
    @Gasto int,
    @Saldo_inicial int,
    @Cuentacontable varchar(20),
    @TasaCambio decimal(18,2),
    @FECHACREACION datetime
)
AS
BEGIN
    INSERT INTO [TBLCUENTASXPAGAR] ([numero], [documento], [mes], [anulado], [nit], [zona], [fecha], [vencimiento], [valor], [saldo_ini_mes], [debitos], [creditos], [gasto], [saldo_inicial], [cuentacontable], [TasaCambio], [FECHACREACION])
    VALUES (@Numero, @Documento, @Mes, @Anulado, @Nit, @Zona, @Fecha, @Vencimiento, @Valor, @Saldo_ini_mes, @Debitos, @Creditos, @Gasto, @Saldo_inicial, @Cuentacontable, @TasaCambio, @FECHACREACION)
END
GO

-- proc_TBLCUENTASXPAGARUpdate: Update of TBLCUENTASXPAGAR (_TBLCUENTASXPAGAR)
CREATE PROCEDURE [proc_TBLCUENTASXPAGARUpdate]
(
    @Numero char(12),
    @Documento char(12),
    @Mes char(6),
    @Anulado int,
    @Nit char(20),
    @Zona char(3),
    @Fecha datetime,
    @Vencimiento datetime,
    @Valor decimal(18,2),
    @Saldo_ini_mes decimal(18,2),
    @Debitos decimal(18,2),
    @Creditos decimal(18,2),
    @Gasto int,
    @Saldo_inicial int,
    @Cuentacontable varchar(20),
    @TasaCambio decimal(18,2),
    @FECHACREACION datetime
)
AS
BEGIN
    UPDATE [TBLCUENTASXPAGAR]
    SET [documento] = @Documento,
        [anulado] = @Anulado,
        [zona] = @Zona,
        [fecha] = @Fecha,
        [vencimiento] = @Vencimiento,
        [valor] = @Valor,
        [saldo_ini_mes] = @Saldo_ini_mes,
        [debitos] = @Debitos,
        [creditos] = @Creditos,
        [gasto] = @Gasto,
        [saldo_inicial] = @Saldo_inicial,
        [cuentacontable] = @Cuentacontable,
        [TasaCambio] = @TasaCambio,
        [FECHACREACION] = @FECHACREACION
    WHERE [numero] = @Numero AND [mes] = @Mes AND [nit] = @Nit
END
GO

-- proc_TBLCUENTASXPAGARDelete: Delete of TBLCUENTASXPAGAR (_TBLCUENTASXPAGAR)
CREATE PROCEDURE [proc_TBLCUENTASXPAGARDelete]
(
    @Numero char(12),
    @Mes char(6),
    @Nit char(20)
)
AS
BEGIN
    DELETE FROM [TBLCUENTASXPAGAR]
    WHERE [numero] = @Numero AND [mes] = @Mes AND [nit] = @Nit
END
GO

-- proc_TBLDANELoadAll: LoadAll of TBLDANE (_TBLDANE)
CREATE PROCEDURE [proc_TBLDANELoadAll]
AS
BEGIN
    SELECT [CODIGO], [CODIGODEPARTAMENTO], [NOMBREDEPARTAMENTO], [CODIGOMUNICIPIO], [NOMBREMUNICIPIO]
    FROM [TBLDANE]
END
GO

-- proc_TBLDANELoadByPrimaryKey: LoadByPrimaryKey of TBLDANE (_TBLDANE)
CREATE PROCEDURE [proc_TBLDANELoadByPrimaryKey]
(
    @CODIGO varchar(5)
)
AS
BEGIN
    SELECT [CODIGO], [CODIGODEPARTAMENTO], [NOMBREDEPARTAMENTO], [CODIGOMUNICIPIO], [NOMBREMUNICIPIO]
    FROM [TBLDANE]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLDANEInsert: Insert of TBLDANE (_TBLDANE)
CREATE PROCEDURE [proc_TBLDANEInsert]
(
    @CODIGO varchar(5),
    @CODIGODEPARTAMENTO varchar(2),
    @NOMBREDEPARTAMENTO varchar(500),
    @CODIGOMUNICIPIO varchar(3),
    @NOMBREMUNICIPIO varchar(500)
)
AS
BEGIN
    INSERT INTO [TBLDANE] ([CODIGO], [CODIGODEPARTAMENTO], [NOMBREDEPARTAMENTO], [CODIGOMUNICIPIO], [NOMBREMUNICIPIO])
    VALUES (@CODIGO, @CODIGODEPARTAMENTO, @NOMBREDEPARTAMENTO, @CODIGOMUNICIPIO, @NOMBREMUNICIPIO)
END
GO

-- proc_TBLDANEUpdate: Update of TBLDANE (_TBLDANE)
CREATE PROCEDURE [proc_TBLDANEUpdate]
(
    @CODIGO varchar(5),
    @CODIGODEPARTAMENTO varchar(2),
    @NOMBREDEPARTAMENTO varchar(500),
    @CODIGOMUNICIPIO varchar(3),
    @NOMBREMUNICIPIO varchar(500)
)
AS
BEGIN
    UPDATE [TBLDANE]
    SET [CODIGODEPARTAMENTO] = @CODIGODEPARTAMENTO,
        [NOMBREDEPARTAMENTO] = @NOMBREDEPARTAMENTO,
        [CODIGOMUNICIPIO] = @CODIGOMUNICIPIO,
        [NOMBREMUNICIPIO] = @NOMBREMUNICIPIO
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLDANEDelete: Delete of TBLDANE (_TBLDANE)
CREATE PROCEDURE [proc_TBLDANEDelete]
(
    @CODIGO varchar(5)
)
AS
BEGIN
    DELETE FROM [TBLDANE]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLDEPARTAMENTOSLoadAll: LoadAll of TBLDEPARTAMENTOS (_TBLDEPARTAMENTOS)
CREATE PROCEDURE [proc_TBLDEPARTAMENTOSLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLDEPARTAMENTOS]
END
GO

-- proc_TBLDEPARTAMENTOSLoadByPrimaryKey: LoadByPrimaryKey of TBLDEPARTAMENTOS (_TBLDEPARTAMENTOS)
CREATE PROCEDURE [proc_TBLDEPARTAMENTOSLoadByPrimaryKey]
(
    @CODIGO varchar(6)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLDEPARTAMENTOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLDEPARTAMENTOSInsert: Insert of TBLDEPARTAMENTOS (_TBLDEPARTAMENTOS)
CREATE PROCEDURE [proc_TBLDEPARTAMENTOSInsert]
(
    @CODIGO varchar(6),
    @NOMBRE varchar(40)
)
AS
BEGIN
    INSERT INTO [TBLDEPARTAMENTOS] ([CODIGO], [NOMBRE])
    VALUES (@CODIGO, @NOMBRE)
END
GO

-- proc_TBLDEPARTAMENTOSUpdate: Update of TBLDEPARTAMENTOS (_TBLDEPARTAMENTOS)
CREATE PROCEDURE [proc_TBLDEPARTAMENTOSUpdate]
(
    @CODIGO varchar(6),
    @NOMBRE varchar(40)
)
AS
BEGIN
    UPDATE [TBLDEPARTAMENTOS]
    SET [NOMBRE] = @NOMBRE
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLDEPARTAMENTOSDelete: Delete of TBLDEPARTAMENTOS (_TBLDEPARTAMENTOS)
CREATE PROCEDURE [proc_TBLDEPARTAMENTOSDelete]
(
    @CODIGO varchar(6)
)
AS
BEGIN
    DELETE FROM [TBLDEPARTAMENTOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLDETALLESCOMPRASLoadAll: LoadAll of TBLDETALLESCOMPRAS (_TBLDETALLESCOMPRAS)
CREATE PROCEDURE [proc_TBLDETALLESCOMPRASLoadAll]
AS
BEGIN
    SELECT [ID], [NUMERO], [REFERENCIA], [DESCRIPCION], [VALOR], [CANTIDAD], [DESCUENTO], [TARIFAIVA], [ANULADO], [NUMEROPEDIDO], [NUMEROENTRADA], [CCOSTOS], [UNIDADMEDIDA], [ENSAMBLADO]
    FROM [TBLDETALLESCOMPRAS]
END
GO

-- proc_TBLDETALLESCOMPRASLoadByPrimaryKey: LoadByPrimaryKey of TBLDETALLESCOMPRAS (_TBLDETALLESCOMPRAS)
CREATE PROCEDURE [proc_TBLDETALLESCOMPRASLoadByPrimaryKey]
(
    @ID int
)
AS
BEGIN
    SELECT [ID], [NUMERO], [REFERENCIA], [DESCRIPCION], [VALOR], [CANTIDAD], [DESCUENTO], [TARIFAIVA], [ANULADO], [NUMEROPEDIDO], [NUMEROENTRADA], [CCOSTOS], [UNIDADMEDIDA], [ENSAMBLADO]
    FROM [TBLDETALLESCOMPRAS]
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESCOMPRASInsert: Insert of TBLDETALLESCOMPRAS (_TBLDETALLESCOMPRAS)
CREATE PROCEDURE [proc_TBLDETALLESCOMPRASInsert]
(
    @ID int OUTPUT,
    @NUMERO int,
    @REFERENCIA varchar(20),
    @DESCRIPCION varchar(40),
    @VALOR decimal(18,2),
    @CANTIDAD decimal(18,2),
    @DESCUENTO decimal(18,2),
    @TARIFAIVA decimal(18,2),
    @ANULADO int,
    @NUMEROPEDIDO varchar(12),
    @NUMEROENTRADA varchar(12),
    @CCOSTOS varchar(20),
    @UNIDADMEDIDA varchar(15),
    @ENSAMBLADO int
)
AS
BEGIN
    INSERT INTO [TBLDETALLESCOMPRAS] ([NUMERO], [REFERENCIA], [DESCRIPCION], [VALOR], [CANTIDAD], [DESCUENTO], [TARIFAIVA], [ANULADO], [NUMEROPEDIDO], [NUMEROENTRADA], [CCOSTOS], [UNIDADMEDIDA], [ENSAMBLADO])
    VALUES (@NUMERO, @REFERENCIA, @DESCRIPCION, @VALOR, @CANTIDAD, @DESCUENTO, @TARIFAIVA, @ANULADO, @NUMEROPEDIDO, @NUMEROENTRADA, @CCOSTOS, @UNIDADMEDIDA, @ENSAMBLADO)
    SET @ID = SCOPE_IDENTITY()
END
GO

-- proc_TBLDETALLESCOMPRASUpdate: Update of TBLDETALLESCOMPRAS (_TBLDETALLESCOMPRAS)
CREATE PROCEDURE [proc_TBLDETALLESCOMPRASUpdate]
(
    @ID int,
    @NUMERO int,
    @REFERENCIA varchar(20),
    @DESCRIPCION varchar(40),
    @VALOR decimal(18,2),
    @CANTIDAD decimal(18,2),
    @DESCUENTO decimal(18,2),
    @TARIFAIVA decimal(18,2),
    @ANULADO int,
    @NUMEROPEDIDO varchar(12),
    @NUMEROENTRADA varchar(12),
    @CCOSTOS varchar(20),
    @UNIDADMEDIDA varchar(15),
    @ENSAMBLADO int
)
AS
BEGIN
    UPDATE [TBLDETALLESCOMPRAS]
    SET [NUMERO] = @NUMERO,
        [REFERENCIA] = @REFERENCIA,
        [DESCRIPCION] = @DESCRIPCION,
        [VALOR] = @VALOR,
        [CANTIDAD] = @CANTIDAD,
        [DESCUENTO] = @DESCUENTO,
        [TARIFAIVA] = @TARIFAIVA,
        [ANULADO] = @ANULADO,
        [NUMEROPEDIDO] = @NUMEROPEDIDO,
        [NUMEROENTRADA] = @NUMEROENTRADA,
        [CCOSTOS] = @CCOSTOS,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [ENSAMBLADO] = @ENSAMBLADO
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESCOMPRASDelete: Delete of TBLDETALLESCOMPRAS (_TBLDETALLESCOMPRAS)
CREATE PROCEDURE [proc_TBLDETALLESCOMPRASDelete]
(
    @ID int
)
AS
BEGIN
    DELETE FROM [TBLDETALLESCOMPRAS]
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESENTRADASESPECIALESLoadAll: LoadAll of TBLDETALLESENTRADASESPECIALES (_TBLDETALLESENTRADASESPECIALES)
CREATE PROCEDURE [proc_TBLDETALLESENTRADASESPECIALESLoadAll]
AS
BEGIN
    SELECT [NUMERO], [ID], [ANULADO], [REFERENCIA], [DESCRIPCION], [CANTIDAD], [CCOSTOS], [VALOR], [TARIFAIVA], [SERIE], [ROLLO], [OBSERVACION], [FACTURA], [ENSAMBLADO], [DESCUENTO]
    FROM [TBLDETALLESENTRADASESPECIALES]
END
GO

-- proc_TBLDETALLESENTRADASESPECIALESLoadByPrimaryKey: LoadByPrimaryKey of TBLDETALLESENTRADASESPECIALES (_TBLDETALLESENTRADASESPECIALES)
CREATE PROCEDURE [proc_TBLDETALLESENTRADASESPECIALESLoadByPrimaryKey]
(
    @ID int
)
AS
BEGIN
    SELECT [NUMERO], [ID], [ANULADO], [REFERENCIA], [DESCRIPCION], [CANTIDAD], [CCOSTOS], [VALOR], [TARIFAIVA], [SERIE], [ROLLO], [OBSERVACION], [FACTURA], [ENSAMBLADO], [DESCUENTO]
    FROM [TBLDETALLESENTRADASESPECIALES]
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESENTRADASESPECIALESInsert: Insert of TBLDETALLESENTRADASESPECIALES (_TBLDETALLESENTRADASESPECIALES)
CREATE PROCEDURE [proc_TBLDETALLESENTRADASESPECIALESInsert]
(
    @NUMERO varchar(12),
    @ID int OUTPUT,
    @ANULADO int,
    @REFERENCIA char(20),
    @DESCRIPCION varchar(40),
    @CANTIDAD decimal(18,2),
    @CCOSTOS varchar(20),
    @VALOR decimal(18,2),
    @TARIFAIVA decimal(18,2),
    @SERIE char(10),
    @ROLLO int,
    @OBSERVACION char(78),
    @FACTURA char(12),
    @ENSAMBLADO int,
    @DESCUENTO decimal(18,2)
)
AS
BEGIN
    INSERT INTO [TBLDETALLESENTRADASESPECIALES] ([NUMERO], [ANULADO], [REFERENCIA], [DESCRIPCION], [CANTIDAD], [CCOSTOS], [VALOR], [TARIFAIVA], [SERIE], [ROLLO], [OBSERVACION], [FACTURA], [ENSAMBLADO], [DESCUENTO])
    VALUES (@NUMERO, @ANULADO, @REFERENCIA, @DESCRIPCION, @CANTIDAD, @CCOSTOS, @VALOR, @TARIFAIVA, @SERIE, @ROLLO, @OBSERVACION, @FACTURA, @ENSAMBLADO, @DESCUENTO)
    SET @ID = SCOPE_IDENTITY()
END
GO

-- proc_TBLDETALLESENTRADASESPECIALESUpdate: Update of TBLDETALLESENTRADASESPECIALES (_TBLDETALLESENTRADASESPECIALES)
CREATE PROCEDURE [proc_TBLDETALLESENTRADASESPECIALESUpdate]
(
    @NUMERO varchar(12),
    @ID int,
    @ANULADO int,
    @REFERENCIA char(20),
    @DESCRIPCION varchar(40),
    @CANTIDAD decimal(18,2),
    @CCOSTOS varchar(20),
    @VALOR decimal(18,2),
    @TARIFAIVA decimal(18,2),
    @SERIE char(10),
    @ROLLO int,
    @OBSERVACION char(78),
    @FACTURA char(12),
    @ENSAMBLADO int,
    @DESCUENTO decimal(18,2)
)
AS
BEGIN
    UPDATE [TBLDETALLESENTRADASESPECIALES]
    SET [NUMERO] = @NUMERO,
        [ANULADO] = @ANULADO,
        [REFERENCIA] = @REFERENCIA,
        [DESCRIPCION] = @DESCRIPCION,
        [CANTIDAD] = @CANTIDAD,
        [CCOSTOS] = @CCOSTOS,
        [VALOR] = @VALOR,
        [TARIFAIVA] = @TARIFAIVA,
        [SERIE] = @SERIE,
        [ROLLO] = @ROLLO,
        [OBSERVACION] = @OBSERVACION,
        [FACTURA] = @FACTURA,
        [ENSAMBLADO] = @ENSAMBLADO,
        [DESCUENTO] = @DESCUENTO
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESENTRADASESPECIALESDelete: Delete of TBLDETALLESENTRADASESPECIALES (_TBLDETALLESENTRADASESPECIALES)
CREATE PROCEDURE [proc_TBLDETALLESENTRADASESPECIALESDelete]
(
    @ID int
)
AS
BEGIN
    DELETE FROM [TBLDETALLESENTRADASESPECIALES]
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESFACTURASLoadAll: LoadAll of TBLDETALLESFACTURAS (_TBLDETALLESFACTURAS)
CREATE PROCEDURE [proc_TBLDETALLESFACTURASLoadAll]
AS
BEGIN
    SELECT [ID], [NUMERO], [REFERENCIA], [DESCRIPCION], [VALOR], [CANTIDAD], [DESCUENTO], [TARIFAIVA], [NUMEROREMISION], [ENSAMBLADO], [ANULADO], [NUMEROPEDIDO], [CCOSTOS], [UNIDADMEDIDA], [SERIE], [DOLARES], [CODIGOPROD], [PLANPROD], [DESCRIPCIONDOS], [BASE], [MITAD], [DIVISION], [PERSONAS]
    FROM [TBLDETALLESFACTURAS]
END
GO

-- proc_TBLDETALLESFACTURASLoadByPrimaryKey: LoadByPrimaryKey of TBLDETALLESFACTURAS (_TBLDETALLESFACTURAS)
CREATE PROCEDURE [proc_TBLDETALLESFACTURASLoadByPrimaryKey]
(
    @ID int
)
AS
BEGIN
    SELECT [ID], [NUMERO], [REFERENCIA], [DESCRIPCION], [VALOR], [CANTIDAD], [DESCUENTO], [TARIFAIVA], [NUMEROREMISION], [ENSAMBLADO], [ANULADO], [NUMEROPEDIDO], [CCOSTOS], [UNIDADMEDIDA], [SERIE], [DOLARES], [CODIGOPROD], [PLANPROD], [DESCRIPCIONDOS], [BASE], [MITAD], [DIVISION], [PERSONAS]
    FROM [TBLDETALLESFACTURAS]
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESFACTURASInsert: Insert of TBLDETALLESFACTURAS (_TBLDETALLESFACTURAS)
CREATE PROCEDURE [proc_TBLDETALLESFACTURASInsert]
(
    @ID int OUTPUT,
    @NUMERO char(12),
    @REFERENCIA varchar(20),
    @DESCRIPCION varchar(78),
    @VALOR decimal(18,2),
    @CANTIDAD decimal(18,2),
    @DESCUENTO decimal(18,2),
    @TARIFAIVA decimal(18,2),
    @NUMEROREMISION varchar(12),
    @ENSAMBLADO int,
    @ANULADO int,
    @NUMEROPEDIDO varchar(12),
    @CCOSTOS varchar(20),
    @UNIDADMEDIDA varchar(15),
    @SERIE varchar(50),
    @DOLARES decimal(18,2),
    @CODIGOPROD varchar(50),
    @PLANPROD varchar(50),
    @DESCRIPCIONDOS varchar(78),
    @BASE int,
    @MITAD int,
    @DIVISION int,
    @PERSONAS decimal(18,2)
)
AS
BEGIN
    INSERT INTO [TBLDETALLESFACTURAS] ([NUMERO], [REFERENCIA], [DESCRIPCION], [VALOR], [CANTIDAD], [DESCUENTO], [TARIFAIVA], [NUMEROREMISION], [ENSAMBLADO], [ANULADO], [NUMEROPEDIDO], [CCOSTOS], [UNIDADMEDIDA], [SERIE], [DOLARES], [CODIGOPROD], [PLANPROD], [DESCRIPCIONDOS], [BASE], [MITAD], [DIVISION], [PERSONAS])
    VALUES (@NUMERO, @REFERENCIA, @DESCRIPCION, @VALOR, @CANTIDAD, @DESCUENTO, @TARIFAIVA, @NUMEROREMISION, @ENSAMBLADO, @ANULADO, @NUMEROPEDIDO, @CCOSTOS, @UNIDADMEDIDA, @SERIE, @DOLARES, @CODIGOPROD, @PLANPROD, @DESCRIPCIONDOS, @BASE, @MITAD, @DIVISION, @PERSONAS)
    SET @ID = SCOPE_IDENTITY()
END
GO

-- proc_TBLDETALLESFACTURASUpdate: Update of TBLDETALLESFACTURAS (_TBLDETALLESFACTURAS)
CREATE PROCEDURE [proc_TBLDETALLESFACTURASUpdate]
(
    @ID int,
    @NUMERO char(12),
    @REFERENCIA varchar(20),
    @DESCRIPCION varchar(78),
    @VALOR decimal(18,2),
    @CANTIDAD decimal(18,2),
    @DESCUENTO decimal(18,2),
    @TARIFAIVA decimal(18,2),
    @NUMEROREMISION varchar(12),
    @ENSAMBLADO int,
    @ANULADO int,
    @NUMEROPEDIDO varchar(12),
    @CCOSTOS varchar(20),
    @UNIDADMEDIDA varchar(15),
    @SERIE varchar(50),
    @DOLARES decimal(18,2),
    @CODIGOPROD varchar(50),
    @PLANPROD varchar(50),
    @DESCRIPCIONDOS varchar(78),
    @BASE int,
    @MITAD int,
    @DIVISION int,
    @PERSONAS decimal(18,2)
)
AS
BEGIN
    UPDATE [TBLDETALLESFACTURAS]
    SET [NUMERO] = @NUMERO,
        [REFERENCIA] = @REFERENCIA,
        [DESCRIPCION] = @DESCRIPCION,
        [VALOR] = @VALOR,
        [CANTIDAD] = @CANTIDAD,
        [DESCUENTO] = @DESCUENTO,
        [TARIFAIVA] = @TARIFAIVA,
        [NUMEROREMISION] = @NUMEROREMISION,
        [ENSAMBLADO] = @ENSAMBLADO,
        [ANULADO] = @ANULADO,
        [NUMEROPEDIDO] = @NUMEROPEDIDO,
        [CCOSTOS] = @CCOSTOS,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [SERIE] = @SERIE,
        [DOLARES] = @DOLARES,
        [CODIGOPROD] = @CODIGOPROD,
        [PLANPROD] = @PLANPROD,
        [DESCRIPCIONDOS] = @DESCRIPCIONDOS,
        [BASE] = @BASE,
        [MITAD] = @MITAD,
        [DIVISION] = @DIVISION,
        [PERSONAS] = @PERSONAS
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESFACTURASDelete: Delete of TBLDETALLESFACTURAS (_TBLDETALLESFACTURAS)
CREATE PROCEDURE [proc_TBLDETALLESFACTURASDelete]
(
    @ID int
)
AS
BEGIN
    DELETE FROM [TBLDETALLESFACTURAS]
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESFACTURASNLoadAll: LoadAll of TBLDETALLESFACTURASN (_TBLDETALLESFACTURASN)
CREATE PROCEDURE [proc_TBLDETALLESFACTURASNLoadAll]
AS
BEGIN
    SELECT [ID], [NUMERO], [REFERENCIA], [DESCRIPCION], [VALOR], [CANTIDAD], [DESCUENTO], [TARIFAIVA], [NUMEROREMISION], [ENSAMBLADO], [DETALLEENSAMBLADO], [ANULADO], [NUMEROPEDIDO], [CCOSTOS], [UNIDADMEDIDA], [SERIE], [DOLARES], [CODIGOPROD], [PLANPROD], [DESCRIPCIONDOS], [IDENSAMBLADO], [COSTO], [GRUPO], [CODIGO], [ORDENDECOMPRA]
    FROM [TBLDETALLESFACTURASN]
END
GO

-- proc_TBLDETALLESFACTURASNLoadByPrimaryKey: LoadByPrimaryKey of TBLDETALLESFACTURASN (_TBLDETALLESFACTURASN)
CREATE PROCEDURE [proc_TBLDETALLESFACTURASNLoadByPrimaryKey]
(
    @ID int
)
AS
BEGIN
    SELECT [ID], [NUMERO], [REFERENCIA], [DESCRIPCION], [VALOR], [CANTIDAD], [DESCUENTO], [TARIFAIVA], [NUMEROREMISION], [ENSAMBLADO], [DETALLEENSAMBLADO], [ANULADO], [NUMEROPEDIDO], [CCOSTOS], [UNIDADMEDIDA], [SERIE], [DOLARES], [CODIGOPROD], [PLANPROD], [DESCRIPCIONDOS], [IDENSAMBLADO], [COSTO], [GRUPO], [CODIGO], [ORDENDECOMPRA]
    FROM [TBLDETALLESFACTURASN]
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESFACTURASNInsert: Insert of TBLDETALLESFACTURASN (_TBLDETALLESFACTURASN)
CREATE PROCEDURE [proc_TBLDETALLESFACTURASNInsert]
(
    @ID int OUTPUT,
    @NUMERO char(12),
    @REFERENCIA varchar(20),
    @DESCRIPCION varchar(78),
    @VALOR decimal(18,2),
    @CANTIDAD decimal(18,2),
    @DESCUENTO decimal(18,2),
    @TARIFAIVA decimal(18,2),
    @NUMEROREMISION varchar(12),
    @ENSAMBLADO int,
    @DETALLEENSAMBLADO int,
    @ANULADO int,
    @NUMEROPEDIDO varchar(12),
    @CCOSTOS varchar(20),
    @UNIDADMEDIDA varchar(15),
    @SERIE varchar(50),
    @DOLARES decimal(18,2),
    @CODIGOPROD varchar(50),
    @PLANPROD varchar(50),
    @DESCRIPCIONDOS varchar(78),
    @IDENSAMBLADO varchar(20),
    @COSTO decimal(18,2),
    @GRUPO char(20),
    @CODIGO char(20),
    @ORDENDECOMPRA char(20)
)
AS
BEGIN
    INSERT INTO [TBLDETALLESFACTURASN] ([NUMERO], [REFERENCIA], [DESCRIPCION], [VALOR], [CANTIDAD], [DESCUENTO], [TARIFAIVA], [NUMEROREMISION], [ENSAMBLADO], [DETALLEENSAMBLADO], [ANULADO], [NUMEROPEDIDO], [CCOSTOS], [UNIDADMEDIDA], [SERIE], [DOLARES], [CODIGOPROD], [PLANPROD], [DESCRIPCIONDOS], [IDENSAMBLADO], [COSTO], [GRUPO], [CODIGO], [ORDENDECOMPRA])
    VALUES (@NUMERO, @REFERENCIA, @DESCRIPCION, @VALOR, @CANTIDAD, @DESCUENTO, @TARIFAIVA, @NUMEROREMISION, @ENSAMBLADO, @DETALLEENSAMBLADO, @ANULADO, @NUMEROPEDIDO, @CCOSTOS, @UNIDADMEDIDA, @SERIE, @DOLARES, @CODIGOPROD, @PLANPROD, @DESCRIPCIONDOS, @IDENSAMBLADO, @COSTO, @GRUPO, @CODIGO, @ORDENDECOMPRA)
    SET @ID = SCOPE_IDENTITY()
END
GO

-- proc_TBLDETALLESFACTURASNUpdate: Update of TBLDETALLESFACTURASN (_TBLDETALLESFACTURASN)
CREATE PROCEDURE [proc_TBLDETALLESFACTURASNUpdate]
(
    @ID int,
    @NUMERO char(12),
    @REFERENCIA varchar(20),
    @DESCRIPCION varchar(78),
    @VALOR decimal(18,2),
    @CANTIDAD decimal(18,2),
    @DESCUENTO decimal(18,2),
    @TARIFAIVA decimal(18,2),
    @NUMEROREMISION varchar(12),
    @ENSAMBLADO int,
    @DETALLEENSAMBLADO int,
    @ANULADO int,
    @NUMEROPEDIDO varchar(12),
    @CCOSTOS varchar(20),
    @UNIDADMEDIDA varchar(15),
    @SERIE varchar(50),
    @DOLARES decimal(18,2),
    @CODIGOPROD varchar(50),
    @PLANPROD varchar(50),
    @DESCRIPCIONDOS varchar(78),
    @IDENSAMBLADO varchar(20),
    @COSTO decimal(18,2),
    @GRUPO char(20),
    @CODIGO char(20),
    @ORDENDECOMPRA char(20)
)
AS
BEGIN
    UPDATE [TBLDETALLESFACTURASN]
    SET [NUMERO] = @NUMERO,
        [REFERENCIA] = @REFERENCIA,
        [DESCRIPCION] = @DESCRIPCION,
        [VALOR] = @VALOR,
        [CANTIDAD] = @CANTIDAD,
        [DESCUENTO] = @DESCUENTO,
        [TARIFAIVA] = @TARIFAIVA,
        [NUMEROREMISION] = @NUMEROREMISION,
        [ENSAMBLADO] = @ENSAMBLADO,
        [DETALLEENSAMBLADO] = @DETALLEENSAMBLADO,
        [ANULADO] = @ANULADO,
        [NUMEROPEDIDO] = @NUMEROPEDIDO,
        [CCOSTOS] = @CCOSTOS,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [SERIE] = @SERIE,
        [DOLARES] = @DOLARES,
        [CODIGOPROD] = @CODIGOPROD,
        [PLANPROD] = @PLANPROD,
        [DESCRIPCIONDOS] = @DESCRIPCIONDOS,
        [IDENSAMBLADO] = @IDENSAMBLADO,
        [COSTO] = @COSTO,
        [GRUPO] = @GRUPO,
        [CODIGO] = @CODIGO,
        [ORDENDECOMPRA] = @ORDENDECOMPRA
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESFACTURASNDelete: Delete of TBLDETALLESFACTURASN (_TBLDETALLESFACTURASN)
CREATE PROCEDURE [proc_TBLDETALLESFACTURASNDelete]
(
    @ID int
)
AS
BEGIN
    DELETE FROM [TBLDETALLESFACTURASN]
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESFACTURASTMPLoadAll: LoadAll of TBLDETALLESFACTURASTMP (_TBLDETALLESFACTURASTMP)
CREATE PROCEDURE [proc_TBLDETALLESFACTURASTMPLoadAll]
AS
BEGIN
    SELECT [ID], [NUMERO], [REFERENCIA], [DESCRIPCION], [VALOR], [CANTIDAD], [DESCUENTO], [TARIFAIVA], [NUMEROREMISION], [ENSAMBLADO], [ANULADO], [NUMEROPEDIDO], [CCOSTOS], [UNIDADMEDIDA], [SERIE], [DOLARES], [CODIGOPROD], [PLANPROD], [DESCRIPCIONDOS], [BASE], [MITAD], [DIVISION], [PERSONAS], [IMPRESO]
    FROM [TBLDETALLESFACTURASTMP]
END
GO

-- proc_TBLDETALLESFACTURASTMPLoadByPrimaryKey: LoadByPrimaryKey of TBLDETALLESFACTURASTMP (_TBLDETALLESFACTURASTMP)
CREATE PROCEDURE [proc_TBLDETALLESFACTURASTMPLoadByPrimaryKey]
(
    @ID int
)
AS
BEGIN
    SELECT [ID], [NUMERO], [REFERENCIA], [DESCRIPCION], [VALOR], [CANTIDAD], [DESCUENTO], [TARIFAIVA], [NUMEROREMISION], [ENSAMBLADO], [ANULADO], [NUMEROPEDIDO], [CCOSTOS], [UNIDADMEDIDA], [SERIE], [DOLARES], [CODIGOPROD], [PLANPROD], [DESCRIPCIONDOS], [BASE], [MITAD], [DIVISION], [PERSONAS], [IMPRESO]
    FROM [TBLDETALLESFACTURASTMP]
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESFACTURASTMPInsert: Insert of TBLDETALLESFACTURASTMP (_TBLDETALLESFACTURASTMP)
CREATE PROCEDURE [proc_TBLDETALLESFACTURASTMPInsert]
(
    @ID int OUTPUT,
    @NUMERO char(12),
    @REFERENCIA varchar(20),
    @DESCRIPCION varchar(78),
    @VALOR decimal(18,2),
    @CANTIDAD decimal(18,2),
    @DESCUENTO decimal(18,2),
    @TARIFAIVA decimal(18,2),
    @NUMEROREMISION varchar(12),
    @ENSAMBLADO int,
    @ANULADO int,
    @NUMEROPEDIDO varchar(12),
    @CCOSTOS varchar(20),
    @UNIDADMEDIDA varchar(15),
    @SERIE varchar(50),
    @DOLARES decimal(18,2),
    @CODIGOPROD varchar(50),
    @PLANPROD varchar(50),
    @DESCRIPCIONDOS varchar(78),
    @BASE int,
    @MITAD int,
    @DIVISION int,
    @PERSONAS decimal(18,2),
    @IMPRESO int
)
AS
BEGIN
    INSERT INTO [TBLDETALLESFACTURASTMP] ([NUMERO], [REFERENCIA], [DESCRIPCION], [VALOR], [CANTIDAD], [DESCUENTO], [TARIFAIVA], [NUMEROREMISION], [ENSAMBLADO], [ANULADO], [NUMEROPEDIDO], [CCOSTOS], [UNIDADMEDIDA], [SERIE], [DOLARES], [CODIGOPROD], [PLANPROD], [DESCRIPCIONDOS], [BASE], [MITAD], [DIVISION], [PERSONAS], [IMPRESO])
    VALUES (@NUMERO, @REFERENCIA, @DESCRIPCION, @VALOR, @CANTIDAD, @DESCUENTO, @TARIFAIVA, @NUMEROREMISION, @ENSAMBLADO, @ANULADO, @NUMEROPEDIDO, @CCOSTOS, @UNIDADMEDIDA, @SERIE, @DOLARES, @CODIGOPROD, @PLANPROD, @DESCRIPCIONDOS, @BASE, @MITAD, @DIVISION, @PERSONAS, @IMPRESO)
    SET @ID = SCOPE_IDENTITY()
END
GO

-- proc_TBLDETALLESFACTURASTMPUpdate: Update of TBLDETALLESFACTURASTMP (_TBLDETALLESFACTURASTMP)
CREATE PROCEDURE [proc_TBLDETALLESFACTURASTMPUpdate]
(
    @ID int,
    @NUMERO char(12),
    @REFERENCIA varchar(20),
    @DESCRIPCION varchar(78),
    @VALOR decimal(18,2),
    @CANTIDAD decimal(18,2),
    @DESCUENTO decimal(18,2),
    @TARIFAIVA decimal(18,2),
    @NUMEROREMISION varchar(12),
    @ENSAMBLADO int,
    @ANULADO int,
    @NUMEROPEDIDO varchar(12),
    @CCOSTOS varchar(20),
    @UNIDADMEDIDA varchar(15),
    @SERIE varchar(50),
    @DOLARES decimal(18,2),
    @CODIGOPROD varchar(50),
    @PLANPROD varchar(50),
    @DESCRIPCIONDOS varchar(78),
    @BASE int,
    @MITAD int,
    @DIVISION int,
    @PERSONAS decimal(18,2),
    @IMPRESO int
)
AS
BEGIN
    UPDATE [TBLDETALLESFACTURASTMP]
    SET [NUMERO] = @NUMERO,
        [REFERENCIA] = @REFERENCIA,
        [DESCRIPCION] = @DESCRIPCION,
        [VALOR] = @VALOR,
        [CANTIDAD] = @CANTIDAD,
        [DESCUENTO] = @DESCUENTO,
        [TARIFAIVA] = @TARIFAIVA,
        [NUMEROREMISION] = @NUMEROREMISION,
        [ENSAMBLADO] = @ENSAMBLADO,
        [ANULADO] = @ANULADO,
        [NUMEROPEDIDO] = @NUMEROPEDIDO,
        [CCOSTOS] = @CCOSTOS,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [SERIE] = @SERIE,
        [DOLARES] = @DOLARES,
        [CODIGOPROD] = @CODIGOPROD,
        [PLANPROD] = @PLANPROD,
        [DESCRIPCIONDOS] = @DESCRIPCIONDOS,
        [BASE] = @BASE,
        [MITAD] = @MITAD,
        [DIVISION] = @DIVISION,
        [PERSONAS] = @PERSONAS,
        [IMPRESO] = @IMPRESO
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESFACTURASTMPDelete: Delete of TBLDETALLESFACTURASTMP (_TBLDETALLESFACTURASTMP)
CREATE PROCEDURE [proc_TBLDETALLESFACTURASTMPDelete]
(
    @ID int
)
AS
BEGIN
    DELETE FROM [TBLDETALLESFACTURASTMP]
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESSALIDASESPECIALESLoadAll: LoadAll of TBLDETALLESSALIDASESPECIALES (_TBLDETALLESSALIDASESPECIALES)
CREATE PROCEDURE [proc_TBLDETALLESSALIDASESPECIALESLoadAll]
AS
BEGIN
    SELECT [NUMERO], [ANULADO], [ID], [CCOSTOS], [REFERENCIA], [DESCRIPCION], [CANTIDAD], [VALOR], [TARIFAIVA], [UNIDADMEDIDA], [PENDIENTE], [SALDOACTUAL], [ENSAMBLADO], [DESCUENTO], [CENTROCOSTOS]
    FROM [TBLDETALLESSALIDASESPECIALES]
END
GO

-- proc_TBLDETALLESSALIDASESPECIALESLoadByPrimaryKey: LoadByPrimaryKey of TBLDETALLESSALIDASESPECIALES (_TBLDETALLESSALIDASESPECIALES)
CREATE PROCEDURE [proc_TBLDETALLESSALIDASESPECIALESLoadByPrimaryKey]
(
    @ID int
)
AS
BEGIN
    SELECT [NUMERO], [ANULADO], [ID], [CCOSTOS], [REFERENCIA], [DESCRIPCION], [CANTIDAD], [VALOR], [TARIFAIVA], [UNIDADMEDIDA], [PENDIENTE], [SALDOACTUAL], [ENSAMBLADO], [DESCUENTO], [CENTROCOSTOS]
    FROM [TBLDETALLESSALIDASESPECIALES]
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESSALIDASESPECIALESInsert: Insert of TBLDETALLESSALIDASESPECIALES (_TBLDETALLESSALIDASESPECIALES)
CREATE PROCEDURE [proc_TBLDETALLESSALIDASESPECIALESInsert]
(
    @NUMERO varchar(12),
    @ANULADO int,
    @ID int OUTPUT,
    @CCOSTOS char(20),
    @REFERENCIA char(20),
    @DESCRIPCION varchar(40),
    @CANTIDAD decimal(18,2),
    @VALOR decimal(18,2),
    @TARIFAIVA decimal(18,2),
    @UNIDADMEDIDA char(15),
    @PENDIENTE decimal(18,2),
    @SALDOACTUAL decimal(18,2),
    @ENSAMBLADO int,
    @DESCUENTO decimal(18,2),
    @CENTROCOSTOS char(10)
)
AS
BEGIN
    INSERT INTO [TBLDETALLESSALIDASESPECIALES] ([NUMERO], [ANULADO], [CCOSTOS], [REFERENCIA], [DESCRIPCION], [CANTIDAD], [VALOR], [TARIFAIVA], [UNIDADMEDIDA], [PENDIENTE], [SALDOACTUAL], [ENSAMBLADO], [DESCUENTO], [CENTROCOSTOS])
    VALUES (@NUMERO, @ANULADO, @CCOSTOS, @REFERENCIA, @DESCRIPCION, @CANTIDAD, @VALOR, @TARIFAIVA, @UNIDADMEDIDA, @PENDIENTE, @SALDOACTUAL, @ENSAMBLADO, @DESCUENTO, @CENTROCOSTOS)
    SET @ID = SCOPE_IDENTITY()
END
GO

-- proc_TBLDETALLESSALIDASESPECIALESUpdate: Update of TBLDETALLESSALIDASESPECIALES (_TBLDETALLESSALIDASESPECIALES)
CREATE PROCEDURE [proc_TBLDETALLESSALIDASESPECIALESUpdate]
(
    @NUMERO varchar(12),
    @ANULADO int,
    @ID int,
    @CCOSTOS char(20),
    @REFERENCIA char(20),
    @DESCRIPCION varchar(40),
    @CANTIDAD decimal(18,2),
    @VALOR decimal(18,2),
    @TARIFAIVA decimal(18,2),
    @UNIDADMEDIDA char(15),
    @PENDIENTE decimal(18,2),
    @SALDOACTUAL decimal(18,2),
    @ENSAMBLADO int,
    @DESCUENTO decimal(18,2),
    @CENTROCOSTOS char(10)
)
AS
BEGIN
    UPDATE [TBLDETALLESSALIDASESPECIALES]
    SET [NUMERO] = @NUMERO,
        [ANULADO] = @ANULADO,
        [CCOSTOS] = @CCOSTOS,
        [REFERENCIA] = @REFERENCIA,
        [DESCRIPCION] = @DESCRIPCION,
        [CANTIDAD] = @CANTIDAD,
        [VALOR] = @VALOR,
        [TARIFAIVA] = @TARIFAIVA,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [PENDIENTE] = @PENDIENTE,
        [SALDOACTUAL] = @SALDOACTUAL,
        [ENSAMBLADO] = @ENSAMBLADO,
        [DESCUENTO] = @DESCUENTO,
        [CENTROCOSTOS] = @CENTROCOSTOS
    WHERE [ID] = @ID
END
GO

-- proc_TBLDETALLESSALIDASESPECIALESDelete: Delete of TBLDETALLESSALIDASESPECIALES (_TBLDETALLESSALIDASESPECIALES)
CREATE PROCEDURE [proc_TBLDETALLESSALIDASESPECIALESDelete]
(
    @ID int
)
AS
BEGIN
    DELETE FROM [TBLDETALLESSALIDASESPECIALES]
    WHERE [ID] = @ID
END
GO

-- proc_TBLDOMICILIOSLoadAll: LoadAll of TBLDOMICILIOS (_TBLDOMICILIOS)
CREATE PROCEDURE [proc_TBLDOMICILIOSLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLDOMICILIOS]
END
GO

-- proc_TBLDOMICILIOSLoadByPrimaryKey: LoadByPrimaryKey of TBLDOMICILIOS (_TBLDOMICILIOS)
CREATE PROCEDURE [proc_TBLDOMICILIOSLoadByPrimaryKey]
(
    @CODIGO varchar(6)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLDOMICILIOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLDOMICILIOSInsert: Insert of TBLDOMICILIOS (_TBLDOMICILIOS)
CREATE PROCEDURE [proc_TBLDOMICILIOSInsert]
(
    @CODIGO varchar(6),
    @NOMBRE varchar(30)
)
AS
BEGIN
    INSERT INTO [TBLDOMICILIOS] ([CODIGO], [NOMBRE])
    VALUES (@CODIGO, @NOMBRE)
END
GO

-- proc_TBLDOMICILIOSUpdate: Update of TBLDOMICILIOS (_TBLDOMICILIOS)
CREATE PROCEDURE [proc_TBLDOMICILIOSUpdate]
(
    @CODIGO varchar(6),
    @NOMBRE varchar(30)
)
AS
BEGIN
    UPDATE [TBLDOMICILIOS]
    SET [NOMBRE] = @NOMBRE
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLDOMICILIOSDelete: Delete of TBLDOMICILIOS (_TBLDOMICILIOS)
CREATE PROCEDURE [proc_TBLDOMICILIOSDelete]
(
    @CODIGO varchar(6)
)
AS
BEGIN
    DELETE FROM [TBLDOMICILIOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLENTRADASESPECIALESLoadAll: LoadAll of TBLENTRADASESPECIALES (_TBLENTRADASESPECIALES)
CREATE PROCEDURE [proc_TBLENTRADASESPECIALESLoadAll]
AS
BEGIN
    SELECT [NUMERO], [MES], [ANULADO], [FECHA], [ESPERA], [OBSERVACIONES], [BODEGA], [CUENTADEBITO], [CUENTACREDITO], [VALOR], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [CODIGOPROD], [PLANPROD], [NUM_DOC_ESPERA], [ZONA]
    FROM [TBLENTRADASESPECIALES]
END
GO

-- proc_TBLENTRADASESPECIALESLoadByPrimaryKey: LoadByPrimaryKey of TBLENTRADASESPECIALES (_TBLENTRADASESPECIALES)
CREATE PROCEDURE [proc_TBLENTRADASESPECIALESLoadByPrimaryKey]
(
    @NUMERO int
)
AS
BEGIN
    SELECT [NUMERO], [MES], [ANULADO], [FECHA], [ESPERA], [OBSERVACIONES], [BODEGA], [CUENTADEBITO], [CUENTACREDITO], [VALOR], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [CODIGOPROD], [PLANPROD], [NUM_DOC_ESPERA], [ZONA]
    FROM [TBLENTRADASESPECIALES]
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLENTRADASESPECIALESInsert: Insert of TBLENTRADASESPECIALES (_TBLENTRADASESPECIALES)
CREATE PROCEDURE [proc_TBLENTRADASESPECIALESInsert]
(
    @NUMERO int OUTPUT,
    @MES varchar(6),
    @ANULADO int,
    @FECHA datetime,
    @ESPERA int,
    @OBSERVACIONES varchar(80),
    @BODEGA char(3),
    @CUENTADEBITO varchar(20),
    @CUENTACREDITO varchar(20),
    @VALOR decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO varchar(50),
    @TRASLADO_PYG int,
    @CODIGOPROD char(10),
    @PLANPROD char(10),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    INSERT INTO [TBLENTRADASESPECIALES] ([MES], [ANULADO], [FECHA], [ESPERA], [OBSERVACIONES], [BODEGA], [CUENTADEBITO], [CUENTACREDITO], [VALOR], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [CODIGOPROD], [PLANPROD], [NUM_DOC_ESPERA], [ZONA])
    VALUES (@MES, @ANULADO, @FECHA, @ESPERA, @OBSERVACIONES, @BODEGA, @CUENTADEBITO, @CUENTACREDITO, @VALOR, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @CODIGOPROD, @PLANPROD, @NUM_DOC_ESPERA, @ZONA)
    SET @NUMERO = SCOPE_IDENTITY()
END
GO

-- proc_TBLENTRADASESPECIALESUpdate: Update of TBLENTRADASESPECIALES (_TBLENTRADASESPECIALES)
CREATE PROCEDURE [proc_TBLENTRADASESPECIALESUpdate]
(
    @NUMERO int,
    @MES varchar(6),
    @ANULADO int,
    @FECHA datetime,
    @ESPERA int,
    @OBSERVACIONES varchar(80),
    @BODEGA char(3),
    @CUENTADEBITO varchar(20),
    @CUENTACREDITO varchar(20),
    @VALOR decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO varchar(50),
    @TRASLADO_PYG int,
    @CODIGOPROD char(10),
    @PLANPROD char(10),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3)
)
AS
BEGIN
    UPDATE [TBLENTRADASESPECIALES]
    SET [MES] = @MES,
        [ANULADO] = @ANULADO,
        [FECHA] = @FECHA,
        [ESPERA] = @ESPERA,
        [OBSERVACIONES] = @OBSERVACIONES,
        [BODEGA] = @BODEGA,
        [CUENTADEBITO] = @CUENTADEBITO,
        [CUENTACREDITO] = @CUENTACREDITO,
        [VALOR] = @VALOR,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [CODIGOPROD] = @CODIGOPROD,
        [PLANPROD] = @PLANPROD,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLENTRADASESPECIALESDelete: Delete of TBLENTRADASESPECIALES (_TBLENTRADASESPECIALES)
CREATE PROCEDURE [proc_TBLENTRADASESPECIALESDelete]
(
    @NUMERO int
)
AS
BEGIN
    DELETE FROM [TBLENTRADASESPECIALES]
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLEQUIVALENCIASLoadAll: LoadAll of TBLEQUIVALENCIAS (_TBLEQUIVALENCIAS)
CREATE PROCEDURE [proc_TBLEQUIVALENCIASLoadAll]
AS
BEGIN
    SELECT [REFERENCIA], [NOMBRE], [CANTIDAD]
    FROM [TBLEQUIVALENCIAS]
END
GO

-- proc_TBLEQUIVALENCIASLoadByPrimaryKey: LoadByPrimaryKey of TBLEQUIVALENCIAS (_TBLEQUIVALENCIAS)
CREATE PROCEDURE [proc_TBLEQUIVALENCIASLoadByPrimaryKey]
(
    @REFERENCIA varchar(20)
)
AS
BEGIN
    SELECT [REFERENCIA], [NOMBRE], [CANTIDAD]
    FROM [TBLEQUIVALENCIAS]
    WHERE [REFERENCIA] = @REFERENCIA
END
GO

-- proc_TBLEQUIVALENCIASInsert: Insert of TBLEQUIVALENCIAS (_TBLEQUIVALENCIAS)
CREATE PROCEDURE [proc_TBLEQUIVALENCIASInsert]
(
    @REFERENCIA varchar(20),
    @NOMBRE varchar(70),
    @CANTIDAD decimal(18,2)
)
AS
BEGIN
    INSERT INTO [TBLEQUIVALENCIAS] ([REFERENCIA], [NOMBRE], [CANTIDAD])
    VALUES (@REFERENCIA, @NOMBRE, @CANTIDAD)
END
GO

-- proc_TBLEQUIVALENCIASUpdate: Update of TBLEQUIVALENCIAS (_TBLEQUIVALENCIAS)
CREATE PROCEDURE [proc_TBLEQUIVALENCIASUpdate]
(
    @REFERENCIA varchar(20),
    @NOMBRE varchar(70),
    @CANTIDAD decimal(18,2)
)
AS
BEGIN
    UPDATE [TBLEQUIVALENCIAS]
    SET [NOMBRE] = @NOMBRE,
        [CANTIDAD] = @CANTIDAD
    WHERE [REFERENCIA] = @REFERENCIA
END
GO

-- proc_TBLEQUIVALENCIASDelete: Delete of TBLEQUIVALENCIAS (_TBLEQUIVALENCIAS)
CREATE PROCEDURE [proc_TBLEQUIVALENCIASDelete]
(
    @REFERENCIA varchar(20)
)
AS
BEGIN
    DELETE FROM [TBLEQUIVALENCIAS]
    WHERE [REFERENCIA] = @REFERENCIA
END
GO

-- proc_TBLFACTURASLoadAll: LoadAll of TBLFACTURAS (_TBLFACTURAS)
CREATE PROCEDURE [proc_TBLFACTURASLoadAll]
AS
BEGIN
    SELECT [NUMERO], [MES], [ANULADO], [FECHA], [NIT], [VENCIMIENTO], [VENDEDOR], [TERMINAL], [VALOR], [DESCUENTO], [CODIGORETENCION], [RETEFUENTE], [ANTICIPOIVA], [IVA], [BODEGA], [ESPERA], [IMPRESO], [RETENCIONICA], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_GM], [PEDIDO], [ORDENCOMPRA], [ICOTERM], [PUERTOEMBARQUE], [PUERTOLLEGADA], [OBSERVACIONES], [OBSERVACIOND], [OBSERVACIONT], [OBSERVACIONC], [OBSERVACION], [PESONETO], [PESOBRUTO], [TOTALBULTOS], [ORIGINARIA], [PLAZO], [TASACAMBIO], [REMISION], [ANTICIPO], [CPAGO], [DIRECCIONENTREGA], [SERIALES], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA], [DOMICILIO], [FORMAPAGO], [PROPINA], [DEVUELTO], [RECIBIDO], [VALORDOMICILIO], [PROPINAEFECTIVO], [MESA]
    FROM [TBLFACTURAS]
END
GO

-- proc_TBLFACTURASLoadByPrimaryKey: LoadByPrimaryKey of TBLFACTURAS (_TBLFACTURAS)
CREATE PROCEDURE [proc_TBLFACTURASLoadByPrimaryKey]
(
    @NUMERO char(12)
)
AS
BEGIN
    SELECT [NUMERO], [MES], [ANULADO], [FECHA], [NIT], [VENCIMIENTO], [VENDEDOR], [TERMINAL], [VALOR], [DESCUENTO], [CODIGORETENCION], [RETEFUENTE], [ANTICIPOIVA], [IVA], [BODEGA], [ESPERA], [IMPRESO], [RETENCIONICA], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_GM], [PEDIDO], [ORDENCOMPRA], [ICOTERM], [PUERTOEMBARQUE], [PUERTOLLEGADA], [OBSERVACIONES], [OBSERVACIOND], [OBSERVACIONT], [OBSERVACIONC], [OBSERVACION], [PESONETO], [PESOBRUTO], [TOTALBULTOS], [ORIGINARIA], [PLAZO], [TASACAMBIO], [REMISION], [ANTICIPO], [CPAGO], [DIRECCIONENTREGA], [SERIALES], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA], [DOMICILIO], [FORMAPAGO], [PROPINA], [DEVUELTO], [RECIBIDO], [VALORDOMICILIO], [PROPINAEFECTIVO], [MESA]
    FROM [TBLFACTURAS]
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLFACTURASInsert: Insert of TBLFACTURAS (_TBLFACTURAS)
CREATE PROCEDURE [proc_TBLFACTURASInsert]
(
    @NUMERO char(12),
    @MES varchar(6),
    @ANULADO int,
    @FECHA datetime,
    @NIT varchar(20),
    @VENCIMIENTO datetime,
    @VENDEDOR varchar(4),
    @TERMINAL varchar(3),
    @VALOR decimal(18,2),
    @DESCUENTO decimal(18,2),
    @CODIGORETENCION varchar(2),
    @RETEFUENTE decimal(18,2),
    @ANTICIPOIVA decimal(18,2),
    @IVA decimal(18,2),
    @BODEGA varchar(3),
    @ESPERA int,
    @IMPRESO int,
    @RETENCIONICA decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO varchar(8),
    @TRASLADO_GM int,
    @PEDIDO varchar(12),
    @ORDENCOMPRA varchar(30),
    @ICOTERM varchar(20),
    @PUERTOEMBARQUE varchar(15),
    @PUERTOLLEGADA varchar(15),
    @OBSERVACIONES varchar(98),
    @OBSERVACIOND varchar(150),
    @OBSERVACIONT varchar(98),
    @OBSERVACIONC varchar(98),
    @OBSERVACION varchar(70),
    @PESONETO decimal(18,2),
    @PESOBRUTO decimal(18,2),
    @TOTALBULTOS decimal(18,2),
    @ORIGINARIA int,
    @PLAZO decimal(18,2),
    @TASACAMBIO decimal(18,2),
    @REMISION varchar(50),
    @ANTICIPO decimal(18,2),
    @CPAGO int,
    @DIRECCIONENTREGA varchar(30),
    @SERIALES int,
    @DOCUMENTO varchar(12),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA varchar(3),
    @DOMICILIO varchar(6),
    @FORMAPAGO varchar(2),
    @PROPINA decimal(18,2),
    @DEVUELTO decimal(18,2),
    @RECIBIDO decimal(18,2),
    @VALORDOMICILIO decimal(18,2),
    @PROPINAEFECTIVO int,
    @MESA varchar(6)
)
AS
BEGIN
    INSERT INTO [TBLFACTURAS] ([NUMERO], [MES], [ANULADO], [FECHA], [NIT], [VENCIMIENTO], [VENDEDOR], [TERMINAL], [VALOR], [DESCUENTO], [CODIGORETENCION], [RETEFUENTE], [ANTICIPOIVA], [IVA], [BODEGA], [ESPERA], [IMPRESO], [RETENCIONICA], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_GM], [PEDIDO], [ORDENCOMPRA], [ICOTERM], [PUERTOEMBARQUE], [PUERTOLLEGADA], [OBSERVACIONES], [OBSERVACIOND], [OBSERVACIONT], [OBSERVACIONC], [OBSERVACION], [PESONETO], [PESOBRUTO], [TOTALBULTOS], [ORIGINARIA], [PLAZO], [TASACAMBIO], [REMISION], [ANTICIPO], [CPAGO], [DIRECCIONENTREGA], [SERIALES], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA], [DOMICILIO], [FORMAPAGO], [PROPINA], [DEVUELTO], [RECIBIDO], [VALORDOMICILIO], [PROPINAEFECTIVO], [MESA])
    VALUES (@NUMERO, @MES, @ANULADO, @FECHA, @NIT, @VENCIMIENTO, @VENDEDOR, @TERMINAL, @VALOR, @DESCUENTO, @CODIGORETENCION, @RETEFUENTE, @ANTICIPOIVA, @IVA, @BODEGA, @ESPERA, @IMPRESO, @RETENCIONICA, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_GM, @PEDIDO, @ORDENCOMPRA, @ICOTERM, @PUERTOEMBARQUE, @PUERTOLLEGADA, @OBSERVACIONES, @OBSERVACIOND, @OBSERVACIONT, @OBSERVACIONC, @OBSERVACION, @PESONETO, @PESOBRUTO, @TOTALBULTOS, @ORIGINARIA, @PLAZO, @TASACAMBIO, @REMISION, @ANTICIPO, @CPAGO, @DIRECCIONENTREGA, @SERIALES, @DOCUMENTO, @NUM_DOC_ESPERA, @ZONA, @DOMICILIO, @FORMAPAGO, @PROPINA, @DEVUELTO, @RECIBIDO, @VALORDOMICILIO, @PROPINAEFECTIVO, @MESA)
END
GO

-- proc_TBLFACTURASUpdate: Update of TBLFACTURAS (_TBLFACTURAS)
CREATE PROCEDURE [proc_TBLFACTURASUpdate]
(
    @NUMERO char(12),
    @MES varchar(6),
    @ANULADO int,
    @FECHA datetime,
    @NIT varchar(20),
    @VENCIMIENTO datetime,
    @VENDEDOR varchar(4),
    @TERMINAL varchar(3),
    @VALOR decimal(18,2),
    @DESCUENTO decimal(18,2),
    @CODIGORETENCION varchar(2),
    @RETEFUENTE decimal(18,2),
    @ANTICIPOIVA decimal(18,2),
    @IVA decimal(18,2),
    @BODEGA varchar(3),
    @ESPERA int,
    @IMPRESO int,
    @RETENCIONICA decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO varchar(8),
    @TRASLADO_GM int,
    @PEDIDO varchar(12),
    @ORDENCOMPRA varchar(30),
    @ICOTERM varchar(20),
    @PUERTOEMBARQUE varchar(15),
    @PUERTOLLEGADA varchar(15),
    @OBSERVACIONES varchar(98),
    @OBSERVACIOND varchar(150),
    @OBSERVACIONT varchar(98),
    @OBSERVACIONC varchar(98),
    @OBSERVACION varchar(70),
    @PESONETO decimal(18,2),
    @PESOBRUTO decimal(18,2),
    @TOTALBULTOS decimal(18,2),
    @ORIGINARIA int,
    @PLAZO decimal(18,2),
    @TASACAMBIO decimal(18,2),
    @REMISION varchar(50),
    @ANTICIPO decimal(18,2),
    @CPAGO int,
    @DIRECCIONENTREGA varchar(30),
    @SERIALES int,
    @DOCUMENTO varchar(12),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA varchar(3),
    @DOMICILIO varchar(6),
    @FORMAPAGO varchar(2),
    @PROPINA decimal(18,2),
    @DEVUELTO decimal(18,2),
    @RECIBIDO decimal(18,2),
    @VALORDOMICILIO decimal(18,2),
    @PROPINAEFECTIVO int,
    @MESA varchar(6)
)
AS
BEGIN
    UPDATE [TBLFACTURAS]
    SET [MES] = @MES,
        [ANULADO] = @ANULADO,
        [FECHA] = @FECHA,
        [NIT] = @NIT,
        [VENCIMIENTO] = @VENCIMIENTO,
        [VENDEDOR] = @VENDEDOR,
        [TERMINAL] = @TERMINAL,
        [VALOR] = @VALOR,
        [DESCUENTO] = @DESCUENTO,
        [CODIGORETENCION] = @CODIGORETENCION,
        [RETEFUENTE] = @RETEFUENTE,
        [ANTICIPOIVA] = @ANTICIPOIVA,
        [IVA] = @IVA,
        [BODEGA] = @BODEGA,
        [ESPERA] = @ESPERA,
        [IMPRESO] = @IMPRESO,
        [RETENCIONICA] = @RETENCIONICA,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_GM] = @TRASLADO_GM,
        [PEDIDO] = @PEDIDO,
        [ORDENCOMPRA] = @ORDENCOMPRA,
        [ICOTERM] = @ICOTERM,
        [PUERTOEMBARQUE] = @PUERTOEMBARQUE,
        [PUERTOLLEGADA] = @PUERTOLLEGADA,
        [OBSERVACIONES] = @OBSERVACIONES,
        [OBSERVACIOND] = @OBSERVACIOND,
        [OBSERVACIONT] = @OBSERVACIONT,
        [OBSERVACIONC] = @OBSERVACIONC,
        [OBSERVACION] = @OBSERVACION,
        [PESONETO] = @PESONETO,
        [PESOBRUTO] = @PESOBRUTO,
        [TOTALBULTOS] = @TOTALBULTOS,
        [ORIGINARIA] = @ORIGINARIA,
        [PLAZO] = @PLAZO,
        [TASACAMBIO] = @TASACAMBIO,
        [REMISION] = @REMISION,
        [ANTICIPO] = @ANTICIPO,
        [CPAGO] = @CPAGO,
        [DIRECCIONENTREGA] = @DIRECCIONENTREGA,
        [SERIALES] = @SERIALES,
        [DOCUMENTO] = @DOCUMENTO,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA,
        [DOMICILIO] = @DOMICILIO,
        [FORMAPAGO] = @FORMAPAGO,
        [PROPINA] = @PROPINA,
        [DEVUELTO] = @DEVUELTO,
        [RECIBIDO] = @RECIBIDO,
        [VALORDOMICILIO] = @VALORDOMICILIO,
        [PROPINAEFECTIVO] = @PROPINAEFECTIVO,
        [MESA] = @MESA
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLFACTURASDelete: Delete of TBLFACTURAS (_TBLFACTURAS)
CREATE PROCEDURE [proc_TBLFACTURASDelete]
(
    @NUMERO char(12)
)
AS
BEGIN
    DELETE FROM [TBLFACTURAS]
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLFACTURASNLoadAll: LoadAll of TBLFACTURASN (_TBLFACTURASN)
CREATE PROCEDURE [proc_TBLFACTURASNLoadAll]
AS
BEGIN
    SELECT [NUMERO], [MES], [ANULADO], [FECHA], [NIT], [VENCIMIENTO], [VENDEDOR], [TERMINAL], [VALOR], [DESCUENTO], [CODIGORETENCION], [RETEFUENTE], [ANTICIPOIVA], [IVA], [BODEGA], [ESPERA], [IMPRESO], [RETENCIONICA], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_GM], [PEDIDO], [ORDENCOMPRA], [ICOTERM], [PUERTOEMBARQUE], [PUERTOLLEGADA], [OBSERVACIONES], [OBSERVACIOND], [OBSERVACIONT], [OBSERVACIONC], [OBSERVACION], [PESONETO], [PESOBRUTO], [TOTALBULTOS], [ORIGINARIA], [PLAZO], [TASACAMBIO], [REMISION], [ANTICIPO], [CPAGO], [DIRECCIONENTREGA], [SERIALES], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA], [ORDENPRODUCCION], [FLETE]
    FROM [TBLFACTURASN]
END
GO

-- proc_TBLFACTURASNLoadByPrimaryKey: LoadByPrimaryKey of TBLFACTURASN (_TBLFACTURASN)
CREATE PROCEDURE [proc_TBLFACTURASNLoadByPrimaryKey]
(
    @NUMERO char(12)
)
AS
BEGIN
    SELECT [NUMERO], [MES], [ANULADO], [FECHA], [NIT], [VENCIMIENTO], [VENDEDOR], [TERMINAL], [VALOR], [DESCUENTO], [CODIGORETENCION], [RETEFUENTE], [ANTICIPOIVA], [IVA], [BODEGA], [ESPERA], [IMPRESO], [RETENCIONICA], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_GM], [PEDIDO], [ORDENCOMPRA], [ICOTERM], [PUERTOEMBARQUE], [PUERTOLLEGADA], [OBSERVACIONES], [OBSERVACIOND], [OBSERVACIONT], [OBSERVACIONC], [OBSERVACION], [PESONETO], [PESOBRUTO], [TOTALBULTOS], [ORIGINARIA], [PLAZO], [TASACAMBIO], [REMISION], [ANTICIPO], [CPAGO], [DIRECCIONENTREGA], [SERIALES], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA], [ORDENPRODUCCION], [FLETE]
    FROM [TBLFACTURASN]
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLFACTURASNInsert: Insert of TBLFACTURASN (_TBLFACTURASN)
CREATE PROCEDURE [proc_TBLFACTURASNInsert]
(
    @NUMERO char(12),
    @MES varchar(6),
    @ANULADO int,
    @FECHA datetime,
    @NIT varchar(20),
    @VENCIMIENTO datetime,
    @VENDEDOR varchar(4),
    @TERMINAL varchar(3),
    @VALOR decimal(18,2),
    @DESCUENTO decimal(18,2),
    @CODIGORETENCION varchar(2),
    @RETEFUENTE decimal(18,2),
    @ANTICIPOIVA decimal(18,2),
    @IVA decimal(18,2),
    @BODEGA varchar(3),
    @ESPERA int,
    @IMPRESO int,
    @RETENCIONICA decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO varchar(8),
    @TRASLADO_GM int,
    @PEDIDO varchar(12),
    @ORDENCOMPRA varchar(4000),
    @ICOTERM varchar(20),
    @PUERTOEMBARQUE varchar(15),
    @PUERTOLLEGADA varchar(15),
    @OBSERVACIONES varchar(4000),
    @OBSERVACIOND varchar(150),
    @OBSERVACIONT varchar(98),
    @OBSERVACIONC varchar(98),
    @OBSERVACION varchar(70),
    @PESONETO decimal(18,2),
    @PESOBRUTO decimal(18,2),
    @TOTALBULTOS decimal(18,2),
    @ORIGINARIA int,
    @PLAZO decimal(18,2),
    @TASACAMBIO decimal(18,2),
    @REMISION varchar(50),
    @ANTICIPO decimal(18,2),
    @CPAGO int,
    @DIRECCIONENTREGA varchar(30),
    @SERIALES int,
    @DOCUMENTO varchar(12),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA varchar(3),
    @ORDENPRODUCCION varchar(4000),
    @FLETE decimal(18,2)
)
AS
BEGIN
    INSERT INTO [TBLFACTURASN] ([NUMERO], [MES], [ANULADO], [FECHA], [NIT], [VENCIMIENTO], [VENDEDOR], [TERMINAL], [VALOR], [DESCUENTO], [CODIGORETENCION], [RETEFUENTE], [ANTICIPOIVA], [IVA], [BODEGA], [ESPERA], [IMPRESO], [RETENCIONICA], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_GM], [PEDIDO], [ORDENCOMPRA], [ICOTERM], [PUERTOEMBARQUE], [PUERTOLLEGADA], [OBSERVACIONES], [OBSERVACIOND], [OBSERVACIONT], [OBSERVACIONC], [OBSERVACION], [PESONETO], [PESOBRUTO], [TOTALBULTOS], [ORIGINARIA], [PLAZO], [TASACAMBIO], [REMISION], [ANTICIPO], [CPAGO], [DIRECCIONENTREGA], [SERIALES], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA], [ORDENPRODUCCION], [FLETE])
    VALUES (@NUMERO, @MES, @ANULADO, @FECHA, @NIT, @VENCIMIENTO, @VENDEDOR, @TERMINAL, @VALOR, @DESCUENTO, @CODIGORETENCION, @RETEFUENTE, @ANTICIPOIVA, @IVA, @BODEGA, @ESPERA, @IMPRESO, @RETENCIONICA, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_GM, @PEDIDO, @ORDENCOMPRA, @ICOTERM, @PUERTOEMBARQUE, @PUERTOLLEGADA, @OBSERVACIONES, @OBSERVACIOND, @OBSERVACIONT, @OBSERVACIONC, @OBSERVACION, @PESONETO, @PESOBRUTO, @TOTALBULTOS, @ORIGINARIA, @PLAZO, @TASACAMBIO, @REMISION, @ANTICIPO, @CPAGO, @DIRECCIONENTREGA, @SERIALES, @DOCUMENTO, @NUM_DOC_ESPERA, @ZONA, @ORDENPRODUCCION, @FLETE)
END
GO

-- proc_TBLFACTURASNUpdate: Update of TBLFACTURASN (_TBLFACTURASN)
CREATE PROCEDURE [proc_TBLFACTURASNUpdate]
(
    @NUMERO char(12),
    @MES varchar(6),
    @ANULADO int,
    @FECHA datetime,
    @NIT varchar(20),
    @VENCIMIENTO datetime,
    @VENDEDOR varchar(4),
    @TERMINAL varchar(3),
    @VALOR decimal(18,2),
    @DESCUENTO decimal(18,2),
    @CODIGORETENCION varchar(2),
    @RETEFUENTE decimal(18,2),
    @ANTICIPOIVA decimal(18,2),
    @IVA decimal(18,2),
    @BODEGA varchar(3),
    @ESPERA int,
    @IMPRESO int,
    @RETENCIONICA decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO varchar(8),
    @TRASLADO_GM int,
    @PEDIDO varchar(12),
    @ORDENCOMPRA varchar(4000),
    @ICOTERM varchar(20),
    @PUERTOEMBARQUE varchar(15),
    @PUERTOLLEGADA varchar(15),
    @OBSERVACIONES varchar(4000),
    @OBSERVACIOND varchar(150),
    @OBSERVACIONT varchar(98),
    @OBSERVACIONC varchar(98),
    @OBSERVACION varchar(70),
    @PESONETO decimal(18,2),
    @PESOBRUTO decimal(18,2),
    @TOTALBULTOS decimal(18,2),
    @ORIGINARIA int,
    @PLAZO decimal(18,2),
    @TASACAMBIO decimal(18,2),
    @REMISION varchar(50),
    @ANTICIPO decimal(18,2),
    @CPAGO int,
    @DIRECCIONENTREGA varchar(30),
    @SERIALES int,
    @DOCUMENTO varchar(12),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA varchar(3),
    @ORDENPRODUCCION varchar(4000),
    @FLETE decimal(18,2)
)
AS
BEGIN
    UPDATE [TBLFACTURASN]
    SET [MES] = @MES,
        [ANULADO] = @ANULADO,
        [FECHA] = @FECHA,
        [NIT] = @NIT,
        [VENCIMIENTO] = @VENCIMIENTO,
        [VENDEDOR] = @VENDEDOR,
        [TERMINAL] = @TERMINAL,
        [VALOR] = @VALOR,
        [DESCUENTO] = @DESCUENTO,
        [CODIGORETENCION] = @CODIGORETENCION,
        [RETEFUENTE] = @RETEFUENTE,
        [ANTICIPOIVA] = @ANTICIPOIVA,
        [IVA] = @IVA,
        [BODEGA] = @BODEGA,
        [ESPERA] = @ESPERA,
        [IMPRESO] = @IMPRESO,
        [RETENCIONICA] = @RETENCIONICA,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_GM] = @TRASLADO_GM,
        [PEDIDO] = @PEDIDO,
        [ORDENCOMPRA] = @ORDENCOMPRA,
        [ICOTERM] = @ICOTERM,
        [PUERTOEMBARQUE] = @PUERTOEMBARQUE,
        [PUERTOLLEGADA] = @PUERTOLLEGADA,
        [OBSERVACIONES] = @OBSERVACIONES,
        [OBSERVACIOND] = @OBSERVACIOND,
        [OBSERVACIONT] = @OBSERVACIONT,
        [OBSERVACIONC] = @OBSERVACIONC,
        [OBSERVACION] = @OBSERVACION,
        [PESONETO] = @PESONETO,
        [PESOBRUTO] = @PESOBRUTO,
        [TOTALBULTOS] = @TOTALBULTOS,
        [ORIGINARIA] = @ORIGINARIA,
        [PLAZO] = @PLAZO,
        [TASACAMBIO] = @TASACAMBIO,
        [REMISION] = @REMISION,
        [ANTICIPO] = @ANTICIPO,
        [CPAGO] = @CPAGO,
        [DIRECCIONENTREGA] = @DIRECCIONENTREGA,
        [SERIALES] = @SERIALES,
        [DOCUMENTO] = @DOCUMENTO,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA,
        [ORDENPRODUCCION] = @ORDENPRODUCCION,
        [FLETE] = @FLETE
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLFACTURASNDelete: Delete of TBLFACTURASN (_TBLFACTURASN)
CREATE PROCEDURE [proc_TBLFACTURASNDelete]
(
    @NUMERO char(12)
)
AS
BEGIN
    DELETE FROM [TBLFACTURASN]
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLFACTURASTMPLoadAll: LoadAll of TBLFACTURASTMP (_TBLFACTURASTMP)
CREATE PROCEDURE [proc_TBLFACTURASTMPLoadAll]
AS
BEGIN
    SELECT [NUMERO], [MES], [ANULADO], [FECHA], [NIT], [VENCIMIENTO], [VENDEDOR], [TERMINAL], [VALOR], [DESCUENTO], [CODIGORETENCION], [RETEFUENTE], [ANTICIPOIVA], [IVA], [BODEGA], [ESPERA], [IMPRESO], [RETENCIONICA], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_GM], [PEDIDO], [ORDENCOMPRA], [ICOTERM], [PUERTOEMBARQUE], [PUERTOLLEGADA], [OBSERVACIONES], [OBSERVACIOND], [OBSERVACIONT], [OBSERVACIONC], [OBSERVACION], [PESONETO], [PESOBRUTO], [TOTALBULTOS], [ORIGINARIA], [PLAZO], [TASACAMBIO], [REMISION], [ANTICIPO], [CPAGO], [DIRECCIONENTREGA], [SERIALES], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA], [DOMICILIO], [FORMAPAGO], [PROPINA], [DEVUELTO], [RECIBIDO], [VALORDOMICILIO], [PROPINAEFECTIVO], [MESA]
    FROM [TBLFACTURASTMP]
END
GO

-- proc_TBLFACTURASTMPLoadByPrimaryKey: LoadByPrimaryKey of TBLFACTURASTMP (_TBLFACTURASTMP)
CREATE PROCEDURE [proc_TBLFACTURASTMPLoadByPrimaryKey]
(
    @NUMERO char(12)
)
AS
BEGIN
    SELECT [NUMERO], [MES], [ANULADO], [FECHA], [NIT], [VENCIMIENTO], [VENDEDOR], [TERMINAL], [VALOR], [DESCUENTO], [CODIGORETENCION], [RETEFUENTE], [ANTICIPOIVA], [IVA], [BODEGA], [ESPERA], [IMPRESO], [RETENCIONICA], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_GM], [PEDIDO], [ORDENCOMPRA], [ICOTERM], [PUERTOEMBARQUE], [PUERTOLLEGADA], [OBSERVACIONES], [OBSERVACIOND], [OBSERVACIONT], [OBSERVACIONC], [OBSERVACION], [PESONETO], [PESOBRUTO], [TOTALBULTOS], [ORIGINARIA], [PLAZO], [TASACAMBIO], [REMISION], [ANTICIPO], [CPAGO], [DIRECCIONENTREGA], [SERIALES], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA], [DOMICILIO], [FORMAPAGO], [PROPINA], [DEVUELTO], [RECIBIDO], [VALORDOMICILIO], [PROPINAEFECTIVO], [MESA]
    FROM [TBLFACTURASTMP]
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLFACTURASTMPInsert: Insert of TBLFACTURASTMP (_TBLFACTURASTMP)
CREATE PROCEDURE [proc_TBLFACTURASTMPInsert]
(
    @NUMERO char(12),
    @MES varchar(6),
    @ANULADO int,
    @FECHA datetime,
    @NIT varchar(20),
    @VENCIMIENTO datetime,
    @VENDEDOR varchar(4),
    @TERMINAL varchar(3),
    @VALOR decimal(18,2),
    @DESCUENTO decimal(18,2),
    @CODIGORETENCION varchar(2),
    @RETEFUENTE decimal(18,2),
    @ANTICIPOIVA decimal(18,2),
    @IVA decimal(18,2),
    @BODEGA varchar(3),
    @ESPERA int,
    @IMPRESO int,
    @RETENCIONICA decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO varchar(8),
    @TRASLADO_GM int,
    @PEDIDO varchar(12),
    @ORDENCOMPRA varchar(30),
    @ICOTERM varchar(20),
    @PUERTOEMBARQUE varchar(15),
    @PUERTOLLEGADA varchar(15),
    @OBSERVACIONES varchar(98),
    @OBSERVACIOND varchar(150),
    @OBSERVACIONT varchar(98),
    @OBSERVACIONC varchar(98),
    @OBSERVACION varchar(70),
    @PESONETO decimal(18,2),
    @PESOBRUTO decimal(18,2),
    @TOTALBULTOS decimal(18,2),
    @ORIGINARIA int,
    @PLAZO decimal(18,2),
    @TASACAMBIO decimal(18,2),
    @REMISION varchar(50),
    @ANTICIPO decimal(18,2),
    @CPAGO int,
    @DIRECCIONENTREGA varchar(30),
    @SERIALES int,
    @DOCUMENTO varchar(12),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA varchar(3),
    @DOMICILIO varchar(6),
    @FORMAPAGO varchar(2),
    @PROPINA decimal(18,2),
    @DEVUELTO decimal(18,2),
    @RECIBIDO decimal(18,2),
    @VALORDOMICILIO decimal(18,2),
    @PROPINAEFECTIVO int,
    @MESA varchar(6)
)
AS
BEGIN
    INSERT INTO [TBLFACTURASTMP] ([NUMERO], [MES], [ANULADO], [FECHA], [NIT], [VENCIMIENTO], [VENDEDOR], [TERMINAL], [VALOR], [DESCUENTO], [CODIGORETENCION], [RETEFUENTE], [ANTICIPOIVA], [IVA], [BODEGA], [ESPERA], [IMPRESO], [RETENCIONICA], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_GM], [PEDIDO], [ORDENCOMPRA], [ICOTERM], [PUERTOEMBARQUE], [PUERTOLLEGADA], [OBSERVACIONES], [OBSERVACIOND], [OBSERVACIONT], [OBSERVACIONC], [OBSERVACION], [PESONETO], [PESOBRUTO], [TOTALBULTOS], [ORIGINARIA], [PLAZO], [TASACAMBIO], [REMISION], [ANTICIPO], [CPAGO], [DIRECCIONENTREGA], [SERIALES], [DOCUMENTO], [NUM_DOC_ESPERA], [ZONA], [DOMICILIO], [FORMAPAGO], [PROPINA], [DEVUELTO], [RECIBIDO], [VALORDOMICILIO], [PROPINAEFECTIVO], [MESA])
    VALUES (@NUMERO, @MES, @ANULADO, @FECHA, @NIT, @VENCIMIENTO, @VENDEDOR, @TERMINAL, @VALOR, @DESCUENTO, @CODIGORETENCION, @RETEFUENTE, @ANTICIPOIVA, @IVA, @BODEGA, @ESPERA, @IMPRESO, @RETENCIONICA, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_GM, @PEDIDO, @ORDENCOMPRA, @ICOTERM, @PUERTOEMBARQUE, @PUERTOLLEGADA, @OBSERVACIONES, @OBSERVACIOND, @OBSERVACIONT, @OBSERVACIONC, @OBSERVACION, @PESONETO, @PESOBRUTO, @TOTALBULTOS, @ORIGINARIA, @PLAZO, @TASACAMBIO, @REMISION, @ANTICIPO, @CPAGO, @DIRECCIONENTREGA, @SERIALES, @DOCUMENTO, @NUM_DOC_ESPERA, @ZONA, @DOMICILIO, @FORMAPAGO, @PROPINA, @DEVUELTO, @RECIBIDO, @VALORDOMICILIO, @PROPINAEFECTIVO, @MESA)
END
GO

-- proc_TBLFACTURASTMPUpdate: Update of TBLFACTURASTMP (_TBLFACTURASTMP)
CREATE PROCEDURE [proc_TBLFACTURASTMPUpdate]
(
    @NUMERO char(12),
    @MES varchar(6),
    @ANULADO int,
    @FECHA datetime,
    @NIT varchar(20),
    @VENCIMIENTO datetime,
    @VENDEDOR varchar(4),
    @TERMINAL varchar(3),
    @VALOR decimal(18,2),
    @DESCUENTO decimal(18,2),
    @CODIGORETENCION varchar(2),
    @RETEFUENTE decimal(18,2),
    @ANTICIPOIVA decimal(18,2),
    @IVA decimal(18,2),
    @BODEGA varchar(3),
    @ESPERA int,
    @IMPRESO int,
    @RETENCIONICA decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO varchar(8),
    @TRASLADO_GM int,
    @PEDIDO varchar(12),
    @ORDENCOMPRA varchar(30),
    @ICOTERM varchar(20),
    @PUERTOEMBARQUE varchar(15),
    @PUERTOLLEGADA varchar(15),
    @OBSERVACIONES varchar(98),
    @OBSERVACIOND varchar(150),
    @OBSERVACIONT varchar(98),
    @OBSERVACIONC varchar(98),
    @OBSERVACION varchar(70),
    @PESONETO decimal(18,2),
    @PESOBRUTO decimal(18,2),
    @TOTALBULTOS decimal(18,2),
    @ORIGINARIA int,
    @PLAZO decimal(18,2),
    @TASACAMBIO decimal(18,2),
    @REMISION varchar(50),
    @ANTICIPO decimal(18,2),
    @CPAGO int,
    @DIRECCIONENTREGA varchar(30),
    @SERIALES int,
    @DOCUMENTO varchar(12),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA varchar(3),
    @DOMICILIO varchar(6),
    @FORMAPAGO varchar(2),
    @PROPINA decimal(18,2),
    @DEVUELTO decimal(18,2),
    @RECIBIDO decimal(18,2),
    @VALORDOMICILIO decimal(18,2),
    @PROPINAEFECTIVO int,
    @MESA varchar(6)
)
AS
BEGIN
    UPDATE [TBLFACTURASTMP]
    SET [MES] = @MES,
        [ANULADO] = @ANULADO,
        [FECHA] = @FECHA,
        [NIT] = @NIT,
        [VENCIMIENTO] = @VENCIMIENTO,
        [VENDEDOR] = @VENDEDOR,
        [TERMINAL] = @TERMINAL,
        [VALOR] = @VALOR,
        [DESCUENTO] = @DESCUENTO,
        [CODIGORETENCION] = @CODIGORETENCION,
        [RETEFUENTE] = @RETEFUENTE,
        [ANTICIPOIVA] = @ANTICIPOIVA,
        [IVA] = @IVA,
        [BODEGA] = @BODEGA,
        [ESPERA] = @ESPERA,
        [IMPRESO] = @IMPRESO,
        [RETENCIONICA] = @RETENCIONICA,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_GM] = @TRASLADO_GM,
        [PEDIDO] = @PEDIDO,
        [ORDENCOMPRA] = @ORDENCOMPRA,
        [ICOTERM] = @ICOTERM,
        [PUERTOEMBARQUE] = @PUERTOEMBARQUE,
        [PUERTOLLEGADA] = @PUERTOLLEGADA,
        [OBSERVACIONES] = @OBSERVACIONES,
        [OBSERVACIOND] = @OBSERVACIOND,
        [OBSERVACIONT] = @OBSERVACIONT,
        [OBSERVACIONC] = @OBSERVACIONC,
        [OBSERVACION] = @OBSERVACION,
        [PESONETO] = @PESONETO,
        [PESOBRUTO] = @PESOBRUTO,
        [TOTALBULTOS] = @TOTALBULTOS,
        [ORIGINARIA] = @ORIGINARIA,
        [PLAZO] = @PLAZO,
        [TASACAMBIO] = @TASACAMBIO,
        [REMISION] = @REMISION,
        [ANTICIPO] = @ANTICIPO,
        [CPAGO] = @CPAGO,
        [DIRECCIONENTREGA] = @DIRECCIONENTREGA,
        [SERIALES] = @SERIALES,
        [DOCUMENTO] = @DOCUMENTO,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA,
        [DOMICILIO] = @DOMICILIO,
        [FORMAPAGO] = @FORMAPAGO,
        [PROPINA] = @PROPINA,
        [DEVUELTO] = @DEVUELTO,
        [RECIBIDO] = @RECIBIDO,
        [VALORDOMICILIO] = @VALORDOMICILIO,
        [PROPINAEFECTIVO] = @PROPINAEFECTIVO,
        [MESA] = @MESA
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLFACTURASTMPDelete: Delete of TBLFACTURASTMP (_TBLFACTURASTMP)
CREATE PROCEDURE [proc_TBLFACTURASTMPDelete]
(
    @NUMERO char(12)
)
AS
BEGIN
    DELETE FROM [TBLFACTURASTMP]
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLFIGURASLoadAll: LoadAll of TBLFIGURAS (_TBLFIGURAS)
CREATE PROCEDURE [proc_TBLFIGURASLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [PORCENTAJE]
    FROM [TBLFIGURAS]
END
GO

-- proc_TBLFIGURASLoadByPrimaryKey: LoadByPrimaryKey of TBLFIGURAS (_TBLFIGURAS)
CREATE PROCEDURE [proc_TBLFIGURASLoadByPrimaryKey]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [PORCENTAJE]
    FROM [TBLFIGURAS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLFIGURASInsert: Insert of TBLFIGURAS (_TBLFIGURAS)
CREATE PROCEDURE [proc_TBLFIGURASInsert]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(4000),
    @PORCENTAJE decimal(18,2)
)
AS
BEGIN
    INSERT INTO [TBLFIGURAS] ([CODIGO], [NOMBRE], [PORCENTAJE])
    VALUES (@CODIGO, @NOMBRE, @PORCENTAJE)
END
GO

-- proc_TBLFIGURASUpdate: Update of TBLFIGURAS (_TBLFIGURAS)
CREATE PROCEDURE [proc_TBLFIGURASUpdate]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(4000),
    @PORCENTAJE decimal(18,2)
)
AS
BEGIN
    UPDATE [TBLFIGURAS]
    SET [NOMBRE] = @NOMBRE,
        [PORCENTAJE] = @PORCENTAJE
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLFIGURASDelete: Delete of TBLFIGURAS (_TBLFIGURAS)
CREATE PROCEDURE [proc_TBLFIGURASDelete]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    DELETE FROM [TBLFIGURAS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLFORMASPAGOSLoadAll: LoadAll of TBLFORMASPAGOS (_TBLFORMASPAGOS)
CREATE PROCEDURE [proc_TBLFORMASPAGOSLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [CUENTACONTABLE], [COMISION], [RETENCION], [DIAS]
    FROM [TBLFORMASPAGOS]
END
GO

-- proc_TBLFORMASPAGOSLoadByPrimaryKey: LoadByPrimaryKey of TBLFORMASPAGOS (_TBLFORMASPAGOS)
CREATE PROCEDURE [proc_TBLFORMASPAGOSLoadByPrimaryKey]
(
    @CODIGO varchar(2)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [CUENTACONTABLE], [COMISION], [RETENCION], [DIAS]
    FROM [TBLFORMASPAGOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLFORMASPAGOSInsert: Insert of TBLFORMASPAGOS (_TBLFORMASPAGOS)
CREATE PROCEDURE [proc_TBLFORMASPAGOSInsert]
(
    @CODIGO varchar(2),
    @NOMBRE varchar(255),
    @CUENTACONTABLE varchar(20),
    @COMISION decimal(18,2),
    @RETENCION decimal(18,2),
    @DIAS int
)
AS
BEGIN
    INSERT INTO [TBLFORMASPAGOS] ([CODIGO], [NOMBRE], [CUENTACONTABLE], [COMISION], [RETENCION], [DIAS])
    VALUES (@CODIGO, @NOMBRE, @CUENTACONTABLE, @COMISION, @RETENCION, @DIAS)
END
GO

-- proc_TBLFORMASPAGOSUpdate: Update of TBLFORMASPAGOS (_TBLFORMASPAGOS)
CREATE PROCEDURE [proc_TBLFORMASPAGOSUpdate]
(
    @CODIGO varchar(2),
    @NOMBRE varchar(255),
    @CUENTACONTABLE varchar(20),
    @COMISION decimal(18,2),
    @RETENCION decimal(18,2),
    @DIAS int
)
AS
BEGIN
    UPDATE [TBLFORMASPAGOS]
    SET [NOMBRE] = @NOMBRE,
        [CUENTACONTABLE] = @CUENTACONTABLE,
        [COMISION] = @COMISION,
        [RETENCION] = @RETENCION,
        [DIAS] = @DIAS
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLFORMASPAGOSDelete: Delete of TBLFORMASPAGOS (_TBLFORMASPAGOS)
CREATE PROCEDURE [proc_TBLFORMASPAGOSDelete]
(
    @CODIGO varchar(2)
)
AS
BEGIN
    DELETE FROM [TBLFORMASPAGOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLGRUPOSLoadAll: LoadAll of TBLGRUPOS (_TBLGRUPOS)
CREATE PROCEDURE [proc_TBLGRUPOSLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [TARIFAIVA], [RETENCION], [RETEICA], [ORDEN]
    FROM [TBLGRUPOS]
END
GO

-- proc_TBLGRUPOSLoadByPrimaryKey: LoadByPrimaryKey of TBLGRUPOS (_TBLGRUPOS)
CREATE PROCEDURE [proc_TBLGRUPOSLoadByPrimaryKey]
(
    @CODIGO varchar(6)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [TARIFAIVA], [RETENCION], [RETEICA], [ORDEN]
    FROM [TBLGRUPOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLGRUPOSInsert: Insert of TBLGRUPOS (_TBLGRUPOS)
CREATE PROCEDURE [proc_TBLGRUPOSInsert]
(
    @CODIGO varchar(6),
    @NOMBRE varchar(30),
    @TARIFAIVA varchar(1),
    @RETENCION varchar(2),
    @RETEICA varchar(3),
    @ORDEN int
)
AS
BEGIN
    INSERT INTO [TBLGRUPOS] ([CODIGO], [NOMBRE], [TARIFAIVA], [RETENCION], [RETEICA], [ORDEN])
    VALUES (@CODIGO, @NOMBRE, @TARIFAIVA, @RETENCION, @RETEICA, @ORDEN)
END
GO

-- proc_TBLGRUPOSUpdate: Update of TBLGRUPOS (_TBLGRUPOS)
CREATE PROCEDURE [proc_TBLGRUPOSUpdate]
(
    @CODIGO varchar(6),
    @NOMBRE varchar(30),
    @TARIFAIVA varchar(1),
    @RETENCION varchar(2),
    @RETEICA varchar(3),
    @ORDEN int
)
AS
BEGIN
    UPDATE [TBLGRUPOS]
    SET [NOMBRE] = @NOMBRE,
        [TARIFAIVA] = @TARIFAIVA,
        [RETENCION] = @RETENCION,
        [RETEICA] = @RETEICA,
        [ORDEN] = @ORDEN
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLGRUPOSDelete: Delete of TBLGRUPOS (_TBLGRUPOS)
CREATE PROCEDURE [proc_TBLGRUPOSDelete]
(
    @CODIGO varchar(6)
)
AS
BEGIN
    DELETE FROM [TBLGRUPOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TblHistorialMovimientosLoadAll: LoadAll of TblHistorialMovimientos (_TblHistorialMovimientos)
CREATE PROCEDURE [proc_TblHistorialMovimientosLoadAll]
AS
BEGIN
    SELECT [Id], [Usuario], [Fecha], [Numero], [Modulo], [Proceso], [Referencia], [Bodega], [SaldoInicial], [Suma], [Resta], [SaldoFinal]
    FROM [TblHistorialMovimientos]
END
GO

-- proc_TblHistorialMovimientosLoadByPrimaryKey: LoadByPrimaryKey of TblHistorialMovimientos (_TblHistorialMovimientos)
CREATE PROCEDURE [proc_TblHistorialMovimientosLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Usuario], [Fecha], [Numero], [Modulo], [Proceso], [Referencia], [Bodega], [SaldoInicial], [Suma], [Resta], [SaldoFinal]
    FROM [TblHistorialMovimientos]
    WHERE [Id] = @Id
END
GO

-- proc_TblHistorialMovimientosInsert: Insert of TblHistorialMovimientos (_TblHistorialMovimientos)
CREATE PROCEDURE [proc_TblHistorialMovimientosInsert]
(
    @Id int OUTPUT,
    @Usuario varchar(20),
    @Fecha datetime,
    @Numero varchar(20),
    @Modulo varchar(20),
    @Proceso int,
    @Referencia varchar(20),
    @Bodega varchar(3),
    @SaldoInicial decimal(18,2),
    @Suma decimal(18,2),
    @Resta decimal(18,2),
    @SaldoFinal decimal(18,2)
)
AS
BEGIN
    INSERT INTO [TblHistorialMovimientos] ([Usuario], [Fecha], [Numero], [Modulo], [Proceso], [Referencia], [Bodega], [SaldoInicial], [Suma], [Resta], [SaldoFinal])
    VALUES (@Usuario, @Fecha, @Numero, @Modulo, @Proceso, @Referencia, @Bodega, @SaldoInicial, @Suma, @Resta, @SaldoFinal)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_TblHistorialMovimientosUpdate: Update of TblHistorialMovimientos (_TblHistorialMovimientos)
CREATE PROCEDURE [proc_TblHistorialMovimientosUpdate]
(
    @Id int,
    @Usuario varchar(20),
    @Fecha datetime,
    @Numero varchar(20),
    @Modulo varchar(20),
    @Proceso int,
    @Referencia varchar(20),
    @Bodega varchar(3),
    @SaldoInicial decimal(18,2),
    @Suma decimal(18,2),
    @Resta decimal(18,2),
    @SaldoFinal decimal(18,2)
)
AS
BEGIN
    UPDATE [TblHistorialMovimientos]
    SET [Usuario] = @Usuario,
        [Fecha] = @Fecha,
        [Numero] = @Numero,
        [Modulo] = @Modulo,
        [Proceso] = @Proceso,
        [Referencia] = @Referencia,
        [Bodega] = @Bodega,
        [SaldoInicial] = @SaldoInicial,
        [Suma] = @Suma,
        [Resta] = @Resta,
        [SaldoFinal] = @SaldoFinal
    WHERE [Id] = @Id
END
GO

-- proc_TblHistorialMovimientosDelete: Delete of TblHistorialMovimientos (_TblHistorialMovimientos)
CREATE PROCEDURE [proc_TblHistorialMovimientosDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [TblHistorialMovimientos]
    WHERE [Id] = @Id
END
GO

-- proc_TBLLINEASLoadAll: LoadAll of TBLLINEAS (_TBLLINEAS)
CREATE PROCEDURE [proc_TBLLINEASLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLLINEAS]
END
GO

-- proc_TBLLINEASLoadByPrimaryKey: LoadByPrimaryKey of TBLLINEAS (_TBLLINEAS)
CREATE PROCEDURE [proc_TBLLINEASLoadByPrimaryKey]
(
    @CODIGO varchar(20)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLLINEAS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLLINEASInsert: Insert of TBLLINEAS (_TBLLINEAS)
CREATE PROCEDURE [proc_TBLLINEASInsert]
(
    @CODIGO varchar(20),
    @NOMBRE varchar(50)
)
AS
BEGIN
    INSERT INTO [TBLLINEAS] ([CODIGO], [NOMBRE])
    VALUES (@CODIGO, @NOMBRE)
END
GO

-- proc_TBLLINEASUpdate: Update of TBLLINEAS (_TBLLINEAS)
CREATE PROCEDURE [proc_TBLLINEASUpdate]
(
    @CODIGO varchar(20),
    @NOMBRE varchar(50)
)
AS
BEGIN
    UPDATE [TBLLINEAS]
    SET [NOMBRE] = @NOMBRE
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLLINEASDelete: Delete of TBLLINEAS (_TBLLINEAS)
CREATE PROCEDURE [proc_TBLLINEASDelete]
(
    @CODIGO varchar(20)
)
AS
BEGIN
    DELETE FROM [TBLLINEAS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLMESASLoadAll: LoadAll of TBLMESAS (_TBLMESAS)
CREATE PROCEDURE [proc_TBLMESASLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [DESCRIPCION], [ORDEN], [ZONARESTAURANTE]
    FROM [TBLMESAS]
END
GO

-- proc_TBLMESASLoadByPrimaryKey: LoadByPrimaryKey of TBLMESAS (_TBLMESAS)
CREATE PROCEDURE [proc_TBLMESASLoadByPrimaryKey]
(
    @CODIGO varchar(6)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [DESCRIPCION], [ORDEN], [ZONARESTAURANTE]
    FROM [TBLMESAS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLMESASInsert: Insert of TBLMESAS (_TBLMESAS)
CREATE PROCEDURE [proc_TBLMESASInsert]
(
    @CODIGO varchar(6),
    @NOMBRE varchar(255),
    @DESCRIPCION varchar(255),
    @ORDEN int,
    @ZONARESTAURANTE varchar(6)
)
AS
BEGIN
    INSERT INTO [TBLMESAS] ([CODIGO], [NOMBRE], [DESCRIPCION], [ORDEN], [ZONARESTAURANTE])
    VALUES (@CODIGO, @NOMBRE, @DESCRIPCION, @ORDEN, @ZONARESTAURANTE)
END
GO

-- proc_TBLMESASUpdate: Update of TBLMESAS (_TBLMESAS)
CREATE PROCEDURE [proc_TBLMESASUpdate]
(
    @CODIGO varchar(6),
    @NOMBRE varchar(255),
    @DESCRIPCION varchar(255),
    @ORDEN int,
    @ZONARESTAURANTE varchar(6)
)
AS
BEGIN
    UPDATE [TBLMESAS]
    SET [NOMBRE] = @NOMBRE,
        [DESCRIPCION] = @DESCRIPCION,
        [ORDEN] = @ORDEN,
        [ZONARESTAURANTE] = @ZONARESTAURANTE
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLMESASDelete: Delete of TBLMESAS (_TBLMESAS)
CREATE PROCEDURE [proc_TBLMESASDelete]
(
    @CODIGO varchar(6)
)
AS
BEGIN
    DELETE FROM [TBLMESAS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLMONEDASLoadAll: LoadAll of TBLMONEDAS (_TBLMONEDAS)
CREATE PROCEDURE [proc_TBLMONEDASLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [SIMBOLO], [TASACAMBIO]
    FROM [TBLMONEDAS]
END
GO

-- proc_TBLMONEDASLoadByPrimaryKey: LoadByPrimaryKey of TBLMONEDAS (_TBLMONEDAS)
CREATE PROCEDURE [proc_TBLMONEDASLoadByPrimaryKey]
(
    @CODIGO varchar(2)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [SIMBOLO], [TASACAMBIO]
    FROM [TBLMONEDAS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLMONEDASInsert: Insert of TBLMONEDAS (_TBLMONEDAS)
CREATE PROCEDURE [proc_TBLMONEDASInsert]
(
    @CODIGO varchar(2),
    @NOMBRE varchar(30),
    @SIMBOLO varchar(3),
    @TASACAMBIO varchar(50)
)
AS
BEGIN
    INSERT INTO [TBLMONEDAS] ([CODIGO], [NOMBRE], [SIMBOLO], [TASACAMBIO])
    VALUES (@CODIGO, @NOMBRE, @SIMBOLO, @TASACAMBIO)
END
GO

-- proc_TBLMONEDASUpdate: Update of TBLMONEDAS (_TBLMONEDAS)
CREATE PROCEDURE [proc_TBLMONEDASUpdate]
(
    @CODIGO varchar(2),
    @NOMBRE varchar(30),
    @SIMBOLO varchar(3),
    @TASACAMBIO varchar(50)
)
AS
BEGIN
    UPDATE [TBLMONEDAS]
    SET [NOMBRE] = @NOMBRE,
        [SIMBOLO] = @SIMBOLO,
        [TASACAMBIO] = @TASACAMBIO
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLMONEDASDelete: Delete of TBLMONEDAS (_TBLMONEDAS)
CREATE PROCEDURE [proc_TBLMONEDASDelete]
(
    @CODIGO varchar(2)
)
AS
BEGIN
    DELETE FROM [TBLMONEDAS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLMOVIMIENTOSLoadAll: LoadAll of TBLMOVIMIENTOS (_TBLMOVIMIENTOS)
CREATE PROCEDURE [proc_TBLMOVIMIENTOSLoadAll]
AS
BEGIN
    SELECT [BODEGA], [MES], [CCOSTOS], [REFERENCIA], [SALDOINICIAL], [COSTOINICIAL], [VENTAS], [COMPRAS], [ENTRADASESPECIALES], [SALIDASESPECIALES], [VALORVENTAS], [VALORCOMPRAS], [COSTOPONDERADOFINAL], [PROVEEDORULTIMACOMPRA], [FECHAULTIMACOMPRA], [VALORULTIMACOMPRA], [RESERVASCLIENTE], [COSTOINICIALAJUSTADO], [COSTOPONDERADOFINALAJUSTADO], [COSTOINICIALAJUSTADOMES], [RESERVASINICIAL]
    FROM [TBLMOVIMIENTOS]
END
GO

-- proc_TBLMOVIMIENTOSLoadByPrimaryKey: LoadByPrimaryKey of TBLMOVIMIENTOS (_TBLMOVIMIENTOS)
CREATE PROCEDURE [proc_TBLMOVIMIENTOSLoadByPrimaryKey]
(
    @BODEGA varchar(3),
    @MES varchar(6),
    @CCOSTOS varchar(20),
    @REFERENCIA varchar(20)
)
AS
BEGIN
    SELECT [BODEGA], [MES], [CCOSTOS], [REFERENCIA], [SALDOINICIAL], [COSTOINICIAL], [VENTAS], [COMPRAS], [ENTRADASESPECIALES], [SALIDASESPECIALES], [VALORVENTAS], [VALORCOMPRAS], [COSTOPONDERADOFINAL], [PROVEEDORULTIMACOMPRA], [FECHAULTIMACOMPRA], [VALORULTIMACOMPRA], [RESERVASCLIENTE], [COSTOINICIALAJUSTADO], [COSTOPONDERADOFINALAJUSTADO], [COSTOINICIALAJUSTADOMES], [RESERVASINICIAL]
    FROM [TBLMOVIMIENTOS]
    WHERE [BODEGA] = @BODEGA AND [MES] = @MES AND [CCOSTOS] = @CCOSTOS AND [REFERENCIA] = @REFERENCIA
END
GO

-- proc_TBLMOVIMIENTOSInsert: Insert of TBLMOVIMIENTOS (_TBLMOVIMIENTOS)
CREATE PROCEDURE [proc_TBLMOVIMIENTOSInsert]
(
    @BODEGA varchar(3),
    @MES varchar(6),
    @CCOSTOS varchar(20),
    @REFERENCIA varchar(20),
    @SALDOINICIAL decimal(18,2),
    @COSTOINICIAL decimal(18,2),
    @VENTAS decimal(18,2),
    @COMPRAS decimal(18,2),
    @ENTRADASESPECIALES decimal(18,2),
    @SALIDASESPECIALES decimal(18,2),
    @VALORVENTAS decimal(18,2),
    @VALORCOMPRAS decimal(18,2),
    @COSTOPONDERADOFINAL decimal(18,2),
    @PROVEEDORULTIMACOMPRA varchar(20),
    @FECHAULTIMACOMPRA datetime,
    @VALORULTIMACOMPRA decimal(18,2),
    @RESERVASCLIENTE decimal(18,2),
    @COSTOINICIALAJUSTADO decimal(18,2),
    @COSTOPONDERADOFINALAJUSTADO decimal(18,2),
    @COSTOINICIALAJUSTADOMES decimal(18,2),
    @RESERVASINICIAL decimal(18,2)
)
AS
BEGIN
    INSERT INTO [TBLMOVIMIENTOS] ([BODEGA], [MES], [CCOSTOS], [REFERENCIA], [SALDOINICIAL], [COSTOINICIAL], [VENTAS], [COMPRAS], [ENTRADASESPECIALES], [SALIDASESPECIALES], [VALORVENTAS], [VALORCOMPRAS], [COSTOPONDERADOFINAL], [PROVEEDORULTIMACOMPRA], [FECHAULTIMACOMPRA], [VALORULTIMACOMPRA], [RESERVASCLIENTE], [COSTOINICIALAJUSTADO], [COSTOPONDERADOFINALAJUSTADO], [COSTOINICIALAJUSTADOMES], [RESERVASINICIAL])
    VALUES (@BODEGA, @MES, @CCOSTOS, @REFERENCIA, @SALDOINICIAL, @COSTOINICIAL, @VENTAS, @COMPRAS, @ENTRADASESPECIALES, @SALIDASESPECIALES, @VALORVENTAS, @VALORCOMPRAS, @COSTOPONDERADOFINAL, @PROVEEDORULTIMACOMPRA, @FECHAULTIMACOMPRA, @VALORULTIMACOMPRA, @RESERVASCLIENTE, @COSTOINICIALAJUSTADO, @COSTOPONDERADOFINALAJUSTADO, @COSTOINICIALAJUSTADOMES, @RESERVASINICIAL)
END
GO

-- proc_TBLMOVIMIENTOSUpdate: Update of TBLMOVIMIENTOS (_TBLMOVIMIENTOS)
CREATE PROCEDURE [proc_TBLMOVIMIENTOSUpdate]
(
    @BODEGA varchar(3),
    @MES varchar(6),
    @CCOSTOS varchar(20),
    @REFERENCIA varchar(20),
    @SALDOINICIAL decimal(18,2),
    @COSTOINICIAL decimal(18,2),
    @VENTAS decimal(18,2),
    @COMPRAS decimal(18,2),
    @ENTRADASESPECIALES decimal(18,2),
    @SALIDASESPECIALES decimal(18,2),
    @VALORVENTAS decimal(18,2),
    @VALORCOMPRAS decimal(18,2),
    @COSTOPONDERADOFINAL decimal(18,2),
    @PROVEEDORULTIMACOMPRA varchar(20),
    @FECHAULTIMACOMPRA datetime,
    @VALORULTIMACOMPRA decimal(18,2),
    @RESERVASCLIENTE decimal(18,2),
    @COSTOINICIALAJUSTADO decimal(18,2),
    @COSTOPONDERADOFINALAJUSTADO decimal(18,2),
    @COSTOINICIALAJUSTADOMES decimal(18,2),
    @RESERVASINICIAL decimal(18,2)
)
AS
BEGIN
    UPDATE [TBLMOVIMIENTOS]
    SET [SALDOINICIAL] = @SALDOINICIAL,
        [COSTOINICIAL] = @COSTOINICIAL,
        [VENTAS] = @VENTAS,
        [COMPRAS] = @COMPRAS,
        [ENTRADASESPECIALES] = @ENTRADASESPECIALES,
        [SALIDASESPECIALES] = @SALIDASESPECIALES,
        [VALORVENTAS] = @VALORVENTAS,
        [VALORCOMPRAS] = @VALORCOMPRAS,
        [COSTOPONDERADOFINAL] = @COSTOPONDERADOFINAL,
        [PROVEEDORULTIMACOMPRA] = @PROVEEDORULTIMACOMPRA,
        [FECHAULTIMACOMPRA] = @FECHAULTIMACOMPRA,
        [VALORULTIMACOMPRA] = @VALORULTIMACOMPRA,
        [RESERVASCLIENTE] = @RESERVASCLIENTE,
        [COSTOINICIALAJUSTADO] = @COSTOINICIALAJUSTADO,
        [COSTOPONDERADOFINALAJUSTADO] = @COSTOPONDERADOFINALAJUSTADO,
        [COSTOINICIALAJUSTADOMES] = @COSTOINICIALAJUSTADOMES,
        [RESERVASINICIAL] = @RESERVASINICIAL
    WHERE [BODEGA] = @BODEGA AND [MES] = @MES AND [CCOSTOS] = @CCOSTOS AND [REFERENCIA] = @REFERENCIA
END
GO

-- proc_TBLMOVIMIENTOSDelete: Delete of TBLMOVIMIENTOS (_TBLMOVIMIENTOS)
CREATE PROCEDURE [proc_TBLMOVIMIENTOSDelete]
(
    @BODEGA varchar(3),
    @MES varchar(6),
    @CCOSTOS varchar(20),
    @REFERENCIA varchar(20)
)
AS
BEGIN
    DELETE FROM [TBLMOVIMIENTOS]
    WHERE [BODEGA] = @BODEGA AND [MES] = @MES AND [CCOSTOS] = @CCOSTOS AND [REFERENCIA] = @REFERENCIA
END
GO

-- proc_TBLMOVIMIENTOSBANCOSLoadAll: LoadAll of TBLMOVIMIENTOSBANCOS (_TBLMOVIMIENTOSBANCOS)
CREATE PROCEDURE [proc_TBLMOVIMIENTOSBANCOSLoadAll]
AS
BEGIN
    SELECT [id], [fecha], [mes], [banco], [entrada], [salida], [descripcion], [documento]
    FROM [TBLMOVIMIENTOSBANCOS]
END
GO

-- proc_TBLMOVIMIENTOSBANCOSLoadByPrimaryKey: LoadByPrimaryKey of TBLMOVIMIENTOSBANCOS (_TBLMOVIMIENTOSBANCOS)
CREATE PROCEDURE [proc_TBLMOVIMIENTOSBANCOSLoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [id], [fecha], [mes], [banco], [entrada], [salida], [descripcion], [documento]
    FROM [TBLMOVIMIENTOSBANCOS]
    WHERE [id] = @Id
END
GO

-- proc_TBLMOVIMIENTOSBANCOSInsert: Insert of TBLMOVIMIENTOSBANCOS (_TBLMOVIMIENTOSBANCOS)
CREATE PROCEDURE [proc_TBLMOVIMIENTOSBANCOSInsert]
(
    @Id int OUTPUT,
    @Fecha datetime,
    @Mes varchar(6),
    @Banco varchar(2),
    @Entrada decimal(18,2),
    @Salida decimal(18,2),
    @Descripcion varchar(4000),
    @Documento varchar(12)
)
AS
BEGIN
    INSERT INTO [TBLMOVIMIENTOSBANCOS] ([fecha], [mes], [banco], [entrada], [salida], [descripcion], [documento])
    VALUES (@Fecha, @Mes, @Banco, @Entrada, @Salida, @Descripcion, @Documento)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_TBLMOVIMIENTOSBANCOSUpdate: Update of TBLMOVIMIENTOSBANCOS (_TBLMOVIMIENTOSBANCOS)
CREATE PROCEDURE [proc_TBLMOVIMIENTOSBANCOSUpdate]
(
    @Id int,
    @Fecha datetime,
    @Mes varchar(6),
    @Banco varchar(2),
    @Entrada decimal(18,2),
    @Salida decimal(18,2),
    @Descripcion varchar(4000),
    @Documento varchar(12)
)
AS
BEGIN
    UPDATE [TBLMOVIMIENTOSBANCOS]
    SET [fecha] = @Fecha,
        [mes] = @Mes,
        [banco] = @Banco,
        [entrada] = @Entrada,
        [salida] = @Salida,
        [descripcion] = @Descripcion,
        [documento] = @Documento
    WHERE [id] = @Id
END
GO

-- proc_TBLMOVIMIENTOSBANCOSDelete: Delete of TBLMOVIMIENTOSBANCOS (_TBLMOVIMIENTOSBANCOS)
CREATE PROCEDURE [proc_TBLMOVIMIENTOSBANCOSDelete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [TBLMOVIMIENTOSBANCOS]
    WHERE [id] = @Id
END
GO

-- proc_TBLMOVIMIENTOSPRODUCCIONLoadAll: LoadAll of TBLMOVIMIENTOSPRODUCCION (_TBLMOVIMIENTOSPRODUCCION)
CREATE PROCEDURE [proc_TBLMOVIMIENTOSPRODUCCIONLoadAll]
AS
BEGIN
    SELECT [BODEGA], [MES], [CCOSTOS], [REFERENCIA], [LOTE], [ROLLO], [SALDOINICIAL], [VENTAS], [COMPRAS], [ENTRADASESPECIALES], [SALIDASESPECIALES]
    FROM [TBLMOVIMIENTOSPRODUCCION]
END
GO

-- proc_TBLMOVIMIENTOSPRODUCCIONLoadByPrimaryKey: LoadByPrimaryKey of TBLMOVIMIENTOSPRODUCCION (_TBLMOVIMIENTOSPRODUCCION)
CREATE PROCEDURE [proc_TBLMOVIMIENTOSPRODUCCIONLoadByPrimaryKey]
(
    @BODEGA varchar(3),
    @MES varchar(6),
    @CCOSTOS varchar(20),
    @REFERENCIA varchar(20),
    @LOTE varchar(20),
    @ROLLO varchar(4000)
)
AS
BEGIN
    SELECT [BODEGA], [MES], [CCOSTOS], [REFERENCIA], [LOTE], [ROLLO], [SALDOINICIAL], [VENTAS], [COMPRAS], [ENTRADASESPECIALES], [SALIDASESPECIALES]
    FROM [TBLMOVIMIENTOSPRODUCCION]
    WHERE [BODEGA] = @BODEGA AND [MES] = @MES AND [CCOSTOS] = @CCOSTOS AND [REFERENCIA] = @REFERENCIA AND [LOTE] = @LOTE AND [ROLLO] = @ROLLO
END
GO

-- proc_TBLMOVIMIENTOSPRODUCCIONInsert: Insert of TBLMOVIMIENTOSPRODUCCION (_TBLMOVIMIENTOSPRODUCCION)
CREATE PROCEDURE [proc_TBLMOVIMIENTOSPRODUCCIONInsert]
(
    @BODEGA varchar(3),
    @MES varchar(6),
    @CCOSTOS varchar(20),
    @REFERENCIA varchar(20),
    @LOTE varchar(20),
    @ROLLO varchar(4000),
    @SALDOINICIAL decimal(18,2),
    @VENTAS decimal(18,2),
    @COMPRAS decimal(18,2),
    @ENTRADASESPECIALES decimal(18,2),
    @SALIDASESPECIALES decimal(18,2)
)
AS
BEGIN
    INSERT INTO [TBLMOVIMIENTOSPRODUCCION] ([BODEGA], [MES], [CCOSTOS], [REFERENCIA], [LOTE], [ROLLO], [SALDOINICIAL], [VENTAS], [COMPRAS], [ENTRADASESPECIALES], [SALIDASESPECIALES])
    VALUES (@BODEGA, @MES, @CCOSTOS, @REFERENCIA, @LOTE, @ROLLO, @SALDOINICIAL, @VENTAS, @COMPRAS, @ENTRADASESPECIALES, @SALIDASESPECIALES)
END
GO

-- proc_TBLMOVIMIENTOSPRODUCCIONUpdate: Update of TBLMOVIMIENTOSPRODUCCION (_TBLMOVIMIENTOSPRODUCCION)
CREATE PROCEDURE [proc_TBLMOVIMIENTOSPRODUCCIONUpdate]
(
    @BODEGA varchar(3),
    @MES varchar(6),
    @CCOSTOS varchar(20),
    @REFERENCIA varchar(20),
    @LOTE varchar(20),
    @ROLLO varchar(4000),
    @SALDOINICIAL decimal(18,2),
    @VENTAS decimal(18,2),
    @COMPRAS decimal(18,2),
    @ENTRADASESPECIALES decimal(18,2),
    @SALIDASESPECIALES decimal(18,2)
)
AS
BEGIN
    UPDATE [TBLMOVIMIENTOSPRODUCCION]
    SET [SALDOINICIAL] = @SALDOINICIAL,
        [VENTAS] = @VENTAS,
        [COMPRAS] = @COMPRAS,
        [ENTRADASESPECIALES] = @ENTRADASESPECIALES,
        [SALIDASESPECIALES] = @SALIDASESPECIALES
    WHERE [BODEGA] = @BODEGA AND [MES] = @MES AND [CCOSTOS] = @CCOSTOS AND [REFERENCIA] = @REFERENCIA AND [LOTE] = @LOTE AND [ROLLO] = @ROLLO
END
GO

-- proc_TBLMOVIMIENTOSPRODUCCIONDelete: Delete of TBLMOVIMIENTOSPRODUCCION (_TBLMOVIMIENTOSPRODUCCION)
CREATE PROCEDURE [proc_TBLMOVIMIENTOSPRODUCCIONDelete]
(
    @BODEGA varchar(3),
    @MES varchar(6),
    @CCOSTOS varchar(20),
    @REFERENCIA varchar(20),
    @LOTE varchar(20),
    @ROLLO varchar(4000)
)
AS
BEGIN
    DELETE FROM [TBLMOVIMIENTOSPRODUCCION]
    WHERE [BODEGA] = @BODEGA AND [MES] = @MES AND [CCOSTOS] = @CCOSTOS AND [REFERENCIA] = @REFERENCIA AND [LOTE] = @LOTE AND [ROLLO] = @ROLLO
END
GO

-- proc_TBLPROCESOSPRODUCCIONLoadAll: LoadAll of TBLPROCESOSPRODUCCION (_TBLPROCESOSPRODUCCION)
CREATE PROCEDURE [proc_TBLPROCESOSPRODUCCIONLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [ORDEN], [BODEGA]
    FROM [TBLPROCESOSPRODUCCION]
END
GO

-- proc_TBLPROCESOSPRODUCCIONLoadByPrimaryKey: LoadByPrimaryKey of TBLPROCESOSPRODUCCION (_TBLPROCESOSPRODUCCION)
CREATE PROCEDURE [proc_TBLPROCESOSPRODUCCIONLoadByPrimaryKey]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [ORDEN], [BODEGA]
    FROM [TBLPROCESOSPRODUCCION]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLPROCESOSPRODUCCIONInsert: Insert of TBLPROCESOSPRODUCCION (_TBLPROCESOSPRODUCCION)
CREATE PROCEDURE [proc_TBLPROCESOSPRODUCCIONInsert]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(30),
    @ORDEN int,
    @BODEGA varchar(3)
)
AS
BEGIN
    INSERT INTO [TBLPROCESOSPRODUCCION] ([CODIGO], [NOMBRE], [ORDEN], [BODEGA])
    VALUES (@CODIGO, @NOMBRE, @ORDEN, @BODEGA)
END
GO

-- proc_TBLPROCESOSPRODUCCIONUpdate: Update of TBLPROCESOSPRODUCCION (_TBLPROCESOSPRODUCCION)
CREATE PROCEDURE [proc_TBLPROCESOSPRODUCCIONUpdate]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(30),
    @ORDEN int,
    @BODEGA varchar(3)
)
AS
BEGIN
    UPDATE [TBLPROCESOSPRODUCCION]
    SET [NOMBRE] = @NOMBRE,
        [ORDEN] = @ORDEN,
        [BODEGA] = @BODEGA
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLPROCESOSPRODUCCIONDelete: Delete of TBLPROCESOSPRODUCCION (_TBLPROCESOSPRODUCCION)
CREATE PROCEDURE [proc_TBLPROCESOSPRODUCCIONDelete]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    DELETE FROM [TBLPROCESOSPRODUCCION]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLPRODUCTOSNLoadAll: LoadAll of TBLPRODUCTOSN (_TBLPRODUCTOSN)
CREATE PROCEDURE [proc_TBLPRODUCTOSNLoadAll]
AS
BEGIN
    SELECT [REFERENCIA], [NOMBRE], [TIPO], [SUBGRUPO], [UNIDADMEDIDA], [REFERENCIAPROVEEDOR], [STOCKMAXIMO], [STOCKMINIMO], [PRECIOBASE], [PRECIOVENTA1], [PRECIOVENTA2], [PRECIOVENTA3], [UBICACION], [NUEVOPBV], [FECHAPBV], [GRUPO], [DEPARTAMENTO], [CCOSTOS], [REFERENCIABASE], [EQUIVALENCIABASE], [NORMAIFI], [CODIGOBARRAS], [BODEGA], [ENSAMBLADO], [TIPOCOSTEO], [FACTOR], [COLOR], [SKU], [COLECCION], [TALLAS], [ESTAMPADO], [FORNITURA], [BORDADO], [HILO], [FOTO], [DIBUJOPLANO], [OBSERVACIONES], [LINEA], [PONDERADO]
    FROM [TBLPRODUCTOSN]
END
GO

-- proc_TBLPRODUCTOSNLoadByPrimaryKey: LoadByPrimaryKey of TBLPRODUCTOSN (_TBLPRODUCTOSN)
CREATE PROCEDURE [proc_TBLPRODUCTOSNLoadByPrimaryKey]
(
    @REFERENCIA varchar(20)
)
AS
BEGIN
    SELECT [REFERENCIA], [NOMBRE], [TIPO], [SUBGRUPO], [UNIDADMEDIDA], [REFERENCIAPROVEEDOR], [STOCKMAXIMO], [STOCKMINIMO], [PRECIOBASE], [PRECIOVENTA1], [PRECIOVENTA2], [PRECIOVENTA3], [UBICACION], [NUEVOPBV], [FECHAPBV], [GRUPO], [DEPARTAMENTO], [CCOSTOS], [REFERENCIABASE], [EQUIVALENCIABASE], [NORMAIFI], [CODIGOBARRAS], [BODEGA], [ENSAMBLADO], [TIPOCOSTEO], [FACTOR], [COLOR], [SKU], [COLECCION], [TALLAS], [ESTAMPADO], [FORNITURA], [BORDADO], [HILO], [FOTO], [DIBUJOPLANO], [OBSERVACIONES], [LINEA], [PONDERADO]
    FROM [TBLPRODUCTOSN]
    WHERE [REFERENCIA] = @REFERENCIA
END
GO

-- proc_TBLPRODUCTOSNInsert: Insert of TBLPRODUCTOSN (_TBLPRODUCTOSN)
CREATE PROCEDURE [proc_TBLPRODUCTOSNInsert]
(
    @REFERENCIA varchar(20),
    @NOMBRE varchar(70),
    @TIPO int,
    @SUBGRUPO varchar(6),
    @UNIDADMEDIDA varchar(10),
    @REFERENCIAPROVEEDOR varchar(20),
    @STOCKMAXIMO decimal(18,2),
    @STOCKMINIMO decimal(18,2),
    @PRECIOBASE decimal(18,2),
    @PRECIOVENTA1 decimal(18,2),
    @PRECIOVENTA2 decimal(18,2),
    @PRECIOVENTA3 decimal(18,2),
    @UBICACION varchar(10),
    @NUEVOPBV decimal(18,2),
    @FECHAPBV datetime,
    @GRUPO varchar(6),
    @DEPARTAMENTO varchar(6),
    @CCOSTOS varchar(20),
    @REFERENCIABASE varchar(20),
    @EQUIVALENCIABASE decimal(18,2),
    @NORMAIFI varchar(30),
    @CODIGOBARRAS varchar(20),
    @BODEGA varchar(3),
    @ENSAMBLADO int,
    @TIPOCOSTEO int,
    @FACTOR decimal(18,2),
    @COLOR varchar(3),
    @SKU varchar(20),
    @COLECCION varchar(4000),
    @TALLAS varchar(4000),
    @ESTAMPADO varchar(4000),
    @FORNITURA varchar(4000),
    @BORDADO varchar(4000),
    @HILO varchar(4000),
    @FOTO varchar(4000),
    @DIBUJOPLANO varchar(4000),
    @OBSERVACIONES varchar(4000),
    @LINEA varchar(20),
    @PONDERADO int
)
AS
BEGIN
    INSERT INTO [TBLPRODUCTOSN] ([REFERENCIA], [NOMBRE], [TIPO], [SUBGRUPO], [UNIDADMEDIDA], [REFERENCIAPROVEEDOR], [STOCKMAXIMO], [STOCKMINIMO], [PRECIOBASE], [PRECIOVENTA1], [PRECIOVENTA2], [PRECIOVENTA3], [UBICACION], [NUEVOPBV], [FECHAPBV], [GRUPO], [DEPARTAMENTO], [CCOSTOS], [REFERENCIABASE], [EQUIVALENCIABASE], [NORMAIFI], [CODIGOBARRAS], [BODEGA], [ENSAMBLADO], [TIPOCOSTEO], [FACTOR], [COLOR], [SKU], [COLECCION], [TALLAS], [ESTAMPADO], [FORNITURA], [BORDADO], [HILO], [FOTO], [DIBUJOPLANO], [OBSERVACIONES], [LINEA], [PONDERADO])
    VALUES (@REFERENCIA, @NOMBRE, @TIPO, @SUBGRUPO, @UNIDADMEDIDA, @REFERENCIAPROVEEDOR, @STOCKMAXIMO, @STOCKMINIMO, @PRECIOBASE, @PRECIOVENTA1, @PRECIOVENTA2, @PRECIOVENTA3, @UBICACION, @NUEVOPBV, @FECHAPBV, @GRUPO, @DEPARTAMENTO, @CCOSTOS, @REFERENCIABASE, @EQUIVALENCIABASE, @NORMAIFI, @CODIGOBARRAS, @BODEGA, @ENSAMBLADO, @TIPOCOSTEO, @FACTOR, @COLOR, @SKU, @COLECCION, @TALLAS, @ESTAMPADO, @FORNITURA, @BORDADO, @HILO, @FOTO, @DIBUJOPLANO, @OBSERVACIONES, @LINEA, @PONDERADO)
END
GO

-- proc_TBLPRODUCTOSNUpdate: Update of TBLPRODUCTOSN (_TBLPRODUCTOSN)
CREATE PROCEDURE [proc_TBLPRODUCTOSNUpdate]
(
    @REFERENCIA varchar(20),
    @NOMBRE varchar(70),
    @TIPO int,
    @SUBGRUPO varchar(6),
    @UNIDADMEDIDA varchar(10),
    @REFERENCIAPROVEEDOR varchar(20),
    @STOCKMAXIMO decimal(18,2),
    @STOCKMINIMO decimal(18,2),
    @PRECIOBASE decimal(18,2),
    @PRECIOVENTA1 decimal(18,2),
    @PRECIOVENTA2 decimal(18,2),
    @PRECIOVENTA3 decimal(18,2),
    @UBICACION varchar(10),
    @NUEVOPBV decimal(18,2),
    @FECHAPBV datetime,
    @GRUPO varchar(6),
    @DEPARTAMENTO varchar(6),
    @CCOSTOS varchar(20),
    @REFERENCIABASE varchar(20),
    @EQUIVALENCIABASE decimal(18,2),
    @NORMAIFI varchar(30),
    @CODIGOBARRAS varchar(20),
    @BODEGA varchar(3),
    @ENSAMBLADO int,
    @TIPOCOSTEO int,
    @FACTOR decimal(18,2),
    @COLOR varchar(3),
    @SKU varchar(20),
    @COLECCION varchar(4000),
    @TALLAS varchar(4000),
    @ESTAMPADO varchar(4000),
    @FORNITURA varchar(4000),
    @BORDADO varchar(4000),
    @HILO varchar(4000),
    @FOTO varchar(4000),
    @DIBUJOPLANO varchar(4000),
    @OBSERVACIONES varchar(4000),
    @LINEA varchar(20),
    @PONDERADO int
)
AS
BEGIN
    UPDATE [TBLPRODUCTOSN]
    SET [NOMBRE] = @NOMBRE,
        [TIPO] = @TIPO,
        [SUBGRUPO] = @SUBGRUPO,
        [UNIDADMEDIDA] = @UNIDADMEDIDA,
        [REFERENCIAPROVEEDOR] = @REFERENCIAPROVEEDOR,
        [STOCKMAXIMO] = @STOCKMAXIMO,
        [STOCKMINIMO] = @STOCKMINIMO,
        [PRECIOBASE] = @PRECIOBASE,
        [PRECIOVENTA1] = @PRECIOVENTA1,
        [PRECIOVENTA2] = @PRECIOVENTA2,
        [PRECIOVENTA3] = @PRECIOVENTA3,
        [UBICACION] = @UBICACION,
        [NUEVOPBV] = @NUEVOPBV,
        [FECHAPBV] = @FECHAPBV,
        [GRUPO] = @GRUPO,
        [DEPARTAMENTO] = @DEPARTAMENTO,
        [CCOSTOS] = @CCOSTOS,
        [REFERENCIABASE] = @REFERENCIABASE,
        [EQUIVALENCIABASE] = @EQUIVALENCIABASE,
        [NORMAIFI] = @NORMAIFI,
        [CODIGOBARRAS] = @CODIGOBARRAS,
        [BODEGA] = @BODEGA,
        [ENSAMBLADO] = @ENSAMBLADO,
        [TIPOCOSTEO] = @TIPOCOSTEO,
        [FACTOR] = @FACTOR,
        [COLOR] = @COLOR,
        [SKU] = @SKU,
        [COLECCION] = @COLECCION,
        [TALLAS] = @TALLAS,
        [ESTAMPADO] = @ESTAMPADO,
        [FORNITURA] = @FORNITURA,
        [BORDADO] = @BORDADO,
        [HILO] = @HILO,
        [FOTO] = @FOTO,
        [DIBUJOPLANO] = @DIBUJOPLANO,
        [OBSERVACIONES] = @OBSERVACIONES,
        [LINEA] = @LINEA,
        [PONDERADO] = @PONDERADO
    WHERE [REFERENCIA] = @REFERENCIA
END
GO

-- proc_TBLPRODUCTOSNDelete: Delete of TBLPRODUCTOSN (_TBLPRODUCTOSN)
CREATE PROCEDURE [proc_TBLPRODUCTOSNDelete]
(
    @REFERENCIA varchar(20)
)
AS
BEGIN
    DELETE FROM [TBLPRODUCTOSN]
    WHERE [REFERENCIA] = @REFERENCIA
END
GO

-- proc_TBLPROVEEDORESNLoadAll: LoadAll of TBLPROVEEDORESN (_TBLPROVEEDORESN)
CREATE PROCEDURE [proc_TBLPROVEEDORESNLoadAll]
AS
BEGIN
    SELECT [NIT], [RAZONSOCIAL]
    FROM [TBLPROVEEDORESN]
END
GO

-- proc_TBLPROVEEDORESNLoadByPrimaryKey: LoadByPrimaryKey of TBLPROVEEDORESN (_TBLPROVEEDORESN)
CREATE PROCEDURE [proc_TBLPROVEEDORESNLoadByPrimaryKey]
(
    @NIT varchar(20)
)
AS
BEGIN
    SELECT [NIT], [RAZONSOCIAL]
    FROM [TBLPROVEEDORESN]
    WHERE [NIT] = @NIT
END
GO

-- proc_TBLPROVEEDORESNInsert: Insert of TBLPROVEEDORESN (_TBLPROVEEDORESN)
CREATE PROCEDURE [proc_TBLPROVEEDORESNInsert]
(
    @NIT varchar(20),
    @RAZONSOCIAL varchar(60)
)
AS
BEGIN
    INSERT INTO [TBLPROVEEDORESN] ([NIT], [RAZONSOCIAL])
    VALUES (@NIT, @RAZONSOCIAL)
END
GO

-- proc_TBLPROVEEDORESNUpdate: Update of TBLPROVEEDORESN (_TBLPROVEEDORESN)
CREATE PROCEDURE [proc_TBLPROVEEDORESNUpdate]
(
    @NIT varchar(20),
    @RAZONSOCIAL varchar(60)
)
AS
BEGIN
    UPDATE [TBLPROVEEDORESN]
    SET [RAZONSOCIAL] = @RAZONSOCIAL
    WHERE [NIT] = @NIT
END
GO

-- proc_TBLPROVEEDORESNDelete: Delete of TBLPROVEEDORESN (_TBLPROVEEDORESN)
CREATE PROCEDURE [proc_TBLPROVEEDORESNDelete]
(
    @NIT varchar(20)
)
AS
BEGIN
    DELETE FROM [TBLPROVEEDORESN]
    WHERE [NIT] = @NIT
END
GO

-- proc_TBLPUCCLASESLoadAll: LoadAll of TBLPUCCLASES (_TBLPUCCLASES)
CREATE PROCEDURE [proc_TBLPUCCLASESLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLPUCCLASES]
END
GO

-- proc_TBLPUCCLASESLoadByPrimaryKey: LoadByPrimaryKey of TBLPUCCLASES (_TBLPUCCLASES)
CREATE PROCEDURE [proc_TBLPUCCLASESLoadByPrimaryKey]
(
    @CODIGO char(1)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLPUCCLASES]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLPUCCLASESInsert: Insert of TBLPUCCLASES (_TBLPUCCLASES)
CREATE PROCEDURE [proc_TBLPUCCLASESInsert]
(
    @CODIGO char(1),
    @NOMBRE char(4000)
)
AS
BEGIN
    INSERT INTO [TBLPUCCLASES] ([CODIGO], [NOMBRE])
    VALUES (@CODIGO, @NOMBRE)
END
GO

-- proc_TBLPUCCLASESUpdate: Update of TBLPUCCLASES (_TBLPUCCLASES)
CREATE PROCEDURE [proc_TBLPUCCLASESUpdate]
(
    @CODIGO char(1),
    @NOMBRE char(4000)
)
AS
BEGIN
    UPDATE [TBLPUCCLASES]
    SET [NOMBRE] = @NOMBRE
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLPUCCLASESDelete: Delete of TBLPUCCLASES (_TBLPUCCLASES)
CREATE PROCEDURE [proc_TBLPUCCLASESDelete]
(
    @CODIGO char(1)
)
AS
BEGIN
    DELETE FROM [TBLPUCCLASES]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLPUCCUENTASLoadAll: LoadAll of TBLPUCCUENTAS (_TBLPUCCUENTAS)
CREATE PROCEDURE [proc_TBLPUCCUENTASLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLPUCCUENTAS]
END
GO

-- proc_TBLPUCCUENTASLoadByPrimaryKey: LoadByPrimaryKey of TBLPUCCUENTAS (_TBLPUCCUENTAS)
CREATE PROCEDURE [proc_TBLPUCCUENTASLoadByPrimaryKey]
(
    @CODIGO char(4)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLPUCCUENTAS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLPUCCUENTASInsert: Insert of TBLPUCCUENTAS (_TBLPUCCUENTAS)
CREATE PROCEDURE [proc_TBLPUCCUENTASInsert]
(
    @CODIGO char(4),
    @NOMBRE char(4000)
)
AS
BEGIN
    INSERT INTO [TBLPUCCUENTAS] ([CODIGO], [NOMBRE])
    VALUES (@CODIGO, @NOMBRE)
END
GO

-- proc_TBLPUCCUENTASUpdate: Update of TBLPUCCUENTAS (_TBLPUCCUENTAS)
CREATE PROCEDURE [proc_TBLPUCCUENTASUpdate]
(
    @CODIGO char(4),
    @NOMBRE char(4000)
)
AS
BEGIN
    UPDATE [TBLPUCCUENTAS]
    SET [NOMBRE] = @NOMBRE
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLPUCCUENTASDelete: Delete of TBLPUCCUENTAS (_TBLPUCCUENTAS)
CREATE PROCEDURE [proc_TBLPUCCUENTASDelete]
(
    @CODIGO char(4)
)
AS
BEGIN
    DELETE FROM [TBLPUCCUENTAS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLPUCGRUPOSLoadAll: LoadAll of TBLPUCGRUPOS (_TBLPUCGRUPOS)
CREATE PROCEDURE [proc_TBLPUCGRUPOSLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLPUCGRUPOS]
END
GO

-- proc_TBLPUCGRUPOSLoadByPrimaryKey: LoadByPrimaryKey of TBLPUCGRUPOS (_TBLPUCGRUPOS)
CREATE PROCEDURE [proc_TBLPUCGRUPOSLoadByPrimaryKey]
(
    @CODIGO char(2)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLPUCGRUPOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLPUCGRUPOSInsert: Insert of TBLPUCGRUPOS (_TBLPUCGRUPOS)
CREATE PROCEDURE [proc_TBLPUCGRUPOSInsert]
(
    @CODIGO char(2),
    @NOMBRE char(4000)
)
AS
BEGIN
    INSERT INTO [TBLPUCGRUPOS] ([CODIGO], [NOMBRE])
    VALUES (@CODIGO, @NOMBRE)
END
GO

-- proc_TBLPUCGRUPOSUpdate: Update of TBLPUCGRUPOS (_TBLPUCGRUPOS)
CREATE PROCEDURE [proc_TBLPUCGRUPOSUpdate]
(
    @CODIGO char(2),
    @NOMBRE char(4000)
)
AS
BEGIN
    UPDATE [TBLPUCGRUPOS]
    SET [NOMBRE] = @NOMBRE
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLPUCGRUPOSDelete: Delete of TBLPUCGRUPOS (_TBLPUCGRUPOS)
CREATE PROCEDURE [proc_TBLPUCGRUPOSDelete]
(
    @CODIGO char(2)
)
AS
BEGIN
    DELETE FROM [TBLPUCGRUPOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLPUCSUBCUENTASLoadAll: LoadAll of TBLPUCSUBCUENTAS (_TBLPUCSUBCUENTAS)
CREATE PROCEDURE [proc_TBLPUCSUBCUENTASLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLPUCSUBCUENTAS]
END
GO

-- proc_TBLPUCSUBCUENTASLoadByPrimaryKey: LoadByPrimaryKey of TBLPUCSUBCUENTAS (_TBLPUCSUBCUENTAS)
CREATE PROCEDURE [proc_TBLPUCSUBCUENTASLoadByPrimaryKey]
(
    @CODIGO char(6)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLPUCSUBCUENTAS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLPUCSUBCUENTASInsert: Insert of TBLPUCSUBCUENTAS (_TBLPUCSUBCUENTAS)
CREATE PROCEDURE [proc_TBLPUCSUBCUENTASInsert]
(
    @CODIGO char(6),
    @NOMBRE char(4000)
)
AS
BEGIN
    INSERT INTO [TBLPUCSUBCUENTAS] ([CODIGO], [NOMBRE])
    VALUES (@CODIGO, @NOMBRE)
END
GO

-- proc_TBLPUCSUBCUENTASUpdate: Update of TBLPUCSUBCUENTAS (_TBLPUCSUBCUENTAS)
CREATE PROCEDURE [proc_TBLPUCSUBCUENTASUpdate]
(
    @CODIGO char(6),
    @NOMBRE char(4000)
)
AS
BEGIN
    UPDATE [TBLPUCSUBCUENTAS]
    SET [NOMBRE] = @NOMBRE
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLPUCSUBCUENTASDelete: Delete of TBLPUCSUBCUENTAS (_TBLPUCSUBCUENTAS)
CREATE PROCEDURE [proc_TBLPUCSUBCUENTASDelete]
(
    @CODIGO char(6)
)
AS
BEGIN
    DELETE FROM [TBLPUCSUBCUENTAS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLRETENCIONICALoadAll: LoadAll of TBLRETENCIONICA (_TBLRETENCIONICA)
CREATE PROCEDURE [proc_TBLRETENCIONICALoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [PORCENTAJE]
    FROM [TBLRETENCIONICA]
END
GO

-- proc_TBLRETENCIONICALoadByPrimaryKey: LoadByPrimaryKey of TBLRETENCIONICA (_TBLRETENCIONICA)
CREATE PROCEDURE [proc_TBLRETENCIONICALoadByPrimaryKey]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [PORCENTAJE]
    FROM [TBLRETENCIONICA]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLRETENCIONICAInsert: Insert of TBLRETENCIONICA (_TBLRETENCIONICA)
CREATE PROCEDURE [proc_TBLRETENCIONICAInsert]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(30),
    @PORCENTAJE decimal(18,2)
)
AS
BEGIN
    INSERT INTO [TBLRETENCIONICA] ([CODIGO], [NOMBRE], [PORCENTAJE])
    VALUES (@CODIGO, @NOMBRE, @PORCENTAJE)
END
GO

-- proc_TBLRETENCIONICAUpdate: Update of TBLRETENCIONICA (_TBLRETENCIONICA)
CREATE PROCEDURE [proc_TBLRETENCIONICAUpdate]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(30),
    @PORCENTAJE decimal(18,2)
)
AS
BEGIN
    UPDATE [TBLRETENCIONICA]
    SET [NOMBRE] = @NOMBRE,
        [PORCENTAJE] = @PORCENTAJE
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLRETENCIONICADelete: Delete of TBLRETENCIONICA (_TBLRETENCIONICA)
CREATE PROCEDURE [proc_TBLRETENCIONICADelete]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    DELETE FROM [TBLRETENCIONICA]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLSALIDASESPECIALESLoadAll: LoadAll of TBLSALIDASESPECIALES (_TBLSALIDASESPECIALES)
CREATE PROCEDURE [proc_TBLSALIDASESPECIALESLoadAll]
AS
BEGIN
    SELECT [NUMERO], [MES], [ANULADO], [FECHA], [OBSERVACIONES], [BODEGA], [ESPERA], [CUENTADEBITO], [CUENTACREDITO], [VALOR], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [PLANPRODUCCION], [PUESTOTRABAJO], [IDORDENP], [NUM_DOC_ESPERA], [ZONA], [CLIENTE], [VENDEDOR], [DOCUMENTO]
    FROM [TBLSALIDASESPECIALES]
END
GO

-- proc_TBLSALIDASESPECIALESLoadByPrimaryKey: LoadByPrimaryKey of TBLSALIDASESPECIALES (_TBLSALIDASESPECIALES)
CREATE PROCEDURE [proc_TBLSALIDASESPECIALESLoadByPrimaryKey]
(
    @NUMERO varchar(12)
)
AS
BEGIN
    SELECT [NUMERO], [MES], [ANULADO], [FECHA], [OBSERVACIONES], [BODEGA], [ESPERA], [CUENTADEBITO], [CUENTACREDITO], [VALOR], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [PLANPRODUCCION], [PUESTOTRABAJO], [IDORDENP], [NUM_DOC_ESPERA], [ZONA], [CLIENTE], [VENDEDOR], [DOCUMENTO]
    FROM [TBLSALIDASESPECIALES]
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLSALIDASESPECIALESInsert: Insert of TBLSALIDASESPECIALES (_TBLSALIDASESPECIALES)
CREATE PROCEDURE [proc_TBLSALIDASESPECIALESInsert]
(
    @NUMERO varchar(12),
    @MES char(6),
    @ANULADO int,
    @FECHA datetime,
    @OBSERVACIONES varchar(80),
    @BODEGA char(3),
    @ESPERA int,
    @CUENTADEBITO varchar(20),
    @CUENTACREDITO varchar(20),
    @VALOR decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @PLANPRODUCCION decimal(18,2),
    @PUESTOTRABAJO char(6),
    @IDORDENP char(10),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3),
    @CLIENTE varchar(20),
    @VENDEDOR varchar(4),
    @DOCUMENTO char(12)
)
AS
BEGIN
    INSERT INTO [TBLSALIDASESPECIALES] ([NUMERO], [MES], [ANULADO], [FECHA], [OBSERVACIONES], [BODEGA], [ESPERA], [CUENTADEBITO], [CUENTACREDITO], [VALOR], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [PLANPRODUCCION], [PUESTOTRABAJO], [IDORDENP], [NUM_DOC_ESPERA], [ZONA], [CLIENTE], [VENDEDOR], [DOCUMENTO])
    VALUES (@NUMERO, @MES, @ANULADO, @FECHA, @OBSERVACIONES, @BODEGA, @ESPERA, @CUENTADEBITO, @CUENTACREDITO, @VALOR, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @PLANPRODUCCION, @PUESTOTRABAJO, @IDORDENP, @NUM_DOC_ESPERA, @ZONA, @CLIENTE, @VENDEDOR, @DOCUMENTO)
END
GO

-- proc_TBLSALIDASESPECIALESUpdate: Update of TBLSALIDASESPECIALES (_TBLSALIDASESPECIALES)
CREATE PROCEDURE [proc_TBLSALIDASESPECIALESUpdate]
(
    @NUMERO varchar(12),
    @MES char(6),
    @ANULADO int,
    @FECHA datetime,
    @OBSERVACIONES varchar(80),
    @BODEGA char(3),
    @ESPERA int,
    @CUENTADEBITO varchar(20),
    @CUENTACREDITO varchar(20),
    @VALOR decimal(18,2),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @PLANPRODUCCION decimal(18,2),
    @PUESTOTRABAJO char(6),
    @IDORDENP char(10),
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3),
    @CLIENTE varchar(20),
    @VENDEDOR varchar(4),
    @DOCUMENTO char(12)
)
AS
BEGIN
    UPDATE [TBLSALIDASESPECIALES]
    SET [MES] = @MES,
        [ANULADO] = @ANULADO,
        [FECHA] = @FECHA,
        [OBSERVACIONES] = @OBSERVACIONES,
        [BODEGA] = @BODEGA,
        [ESPERA] = @ESPERA,
        [CUENTADEBITO] = @CUENTADEBITO,
        [CUENTACREDITO] = @CUENTACREDITO,
        [VALOR] = @VALOR,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [PLANPRODUCCION] = @PLANPRODUCCION,
        [PUESTOTRABAJO] = @PUESTOTRABAJO,
        [IDORDENP] = @IDORDENP,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA,
        [CLIENTE] = @CLIENTE,
        [VENDEDOR] = @VENDEDOR,
        [DOCUMENTO] = @DOCUMENTO
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLSALIDASESPECIALESDelete: Delete of TBLSALIDASESPECIALES (_TBLSALIDASESPECIALES)
CREATE PROCEDURE [proc_TBLSALIDASESPECIALESDelete]
(
    @NUMERO varchar(12)
)
AS
BEGIN
    DELETE FROM [TBLSALIDASESPECIALES]
    WHERE [NUMERO] = @NUMERO
END
GO

-- proc_TBLSEXOSLoadAll: LoadAll of TBLSEXOS (_TBLSEXOS)
CREATE PROCEDURE [proc_TBLSEXOSLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLSEXOS]
END
GO

-- proc_TBLSEXOSLoadByPrimaryKey: LoadByPrimaryKey of TBLSEXOS (_TBLSEXOS)
CREATE PROCEDURE [proc_TBLSEXOSLoadByPrimaryKey]
(
    @CODIGO varchar(1)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLSEXOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLSEXOSInsert: Insert of TBLSEXOS (_TBLSEXOS)
CREATE PROCEDURE [proc_TBLSEXOSInsert]
(
    @CODIGO varchar(1),
    @NOMBRE varchar(50)
)
AS
BEGIN
    INSERT INTO [TBLSEXOS] ([CODIGO], [NOMBRE])
    VALUES (@CODIGO, @NOMBRE)
END
GO

-- proc_TBLSEXOSUpdate: Update of TBLSEXOS (_TBLSEXOS)
CREATE PROCEDURE [proc_TBLSEXOSUpdate]
(
    @CODIGO varchar(1),
    @NOMBRE varchar(50)
)
AS
BEGIN
    UPDATE [TBLSEXOS]
    SET [NOMBRE] = @NOMBRE
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLSEXOSDelete: Delete of TBLSEXOS (_TBLSEXOS)
CREATE PROCEDURE [proc_TBLSEXOSDelete]
(
    @CODIGO varchar(1)
)
AS
BEGIN
    DELETE FROM [TBLSEXOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLSUBGRUPOSLoadAll: LoadAll of TBLSUBGRUPOS (_TBLSUBGRUPOS)
CREATE PROCEDURE [proc_TBLSUBGRUPOSLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLSUBGRUPOS]
END
GO

-- proc_TBLSUBGRUPOSLoadByPrimaryKey: LoadByPrimaryKey of TBLSUBGRUPOS (_TBLSUBGRUPOS)
CREATE PROCEDURE [proc_TBLSUBGRUPOSLoadByPrimaryKey]
(
    @CODIGO varchar(6)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLSUBGRUPOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLSUBGRUPOSInsert: Insert of TBLSUBGRUPOS (_TBLSUBGRUPOS)
CREATE PROCEDURE [proc_TBLSUBGRUPOSInsert]
(
    @CODIGO varchar(6),
    @NOMBRE varchar(30)
)
AS
BEGIN
    INSERT INTO [TBLSUBGRUPOS] ([CODIGO], [NOMBRE])
    VALUES (@CODIGO, @NOMBRE)
END
GO

-- proc_TBLSUBGRUPOSUpdate: Update of TBLSUBGRUPOS (_TBLSUBGRUPOS)
CREATE PROCEDURE [proc_TBLSUBGRUPOSUpdate]
(
    @CODIGO varchar(6),
    @NOMBRE varchar(30)
)
AS
BEGIN
    UPDATE [TBLSUBGRUPOS]
    SET [NOMBRE] = @NOMBRE
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLSUBGRUPOSDelete: Delete of TBLSUBGRUPOS (_TBLSUBGRUPOS)
CREATE PROCEDURE [proc_TBLSUBGRUPOSDelete]
(
    @CODIGO varchar(6)
)
AS
BEGIN
    DELETE FROM [TBLSUBGRUPOS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLTARIFASIVALoadAll: LoadAll of TBLTARIFASIVA (_TBLTARIFASIVA)
CREATE PROCEDURE [proc_TBLTARIFASIVALoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLTARIFASIVA]
END
GO

-- proc_TBLTARIFASIVALoadByPrimaryKey: LoadByPrimaryKey of TBLTARIFASIVA (_TBLTARIFASIVA)
CREATE PROCEDURE [proc_TBLTARIFASIVALoadByPrimaryKey]
(
    @CODIGO varchar(1)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE]
    FROM [TBLTARIFASIVA]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLTARIFASIVAInsert: Insert of TBLTARIFASIVA (_TBLTARIFASIVA)
CREATE PROCEDURE [proc_TBLTARIFASIVAInsert]
(
    @CODIGO varchar(1),
    @NOMBRE varchar(30)
)
AS
BEGIN
    INSERT INTO [TBLTARIFASIVA] ([CODIGO], [NOMBRE])
    VALUES (@CODIGO, @NOMBRE)
END
GO

-- proc_TBLTARIFASIVAUpdate: Update of TBLTARIFASIVA (_TBLTARIFASIVA)
CREATE PROCEDURE [proc_TBLTARIFASIVAUpdate]
(
    @CODIGO varchar(1),
    @NOMBRE varchar(30)
)
AS
BEGIN
    UPDATE [TBLTARIFASIVA]
    SET [NOMBRE] = @NOMBRE
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLTARIFASIVADelete: Delete of TBLTARIFASIVA (_TBLTARIFASIVA)
CREATE PROCEDURE [proc_TBLTARIFASIVADelete]
(
    @CODIGO varchar(1)
)
AS
BEGIN
    DELETE FROM [TBLTARIFASIVA]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLTERMINALESLoadAll: LoadAll of TBLTERMINALES (_TBLTERMINALES)
CREATE PROCEDURE [proc_TBLTERMINALESLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [LOCALIDADDANE], [BODEGA], [CONSECUTIVO]
    FROM [TBLTERMINALES]
END
GO

-- proc_TBLTERMINALESLoadByPrimaryKey: LoadByPrimaryKey of TBLTERMINALES (_TBLTERMINALES)
CREATE PROCEDURE [proc_TBLTERMINALESLoadByPrimaryKey]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [LOCALIDADDANE], [BODEGA], [CONSECUTIVO]
    FROM [TBLTERMINALES]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLTERMINALESInsert: Insert of TBLTERMINALES (_TBLTERMINALES)
CREATE PROCEDURE [proc_TBLTERMINALESInsert]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(4000),
    @LOCALIDADDANE varchar(5),
    @BODEGA varchar(3),
    @CONSECUTIVO varchar(3)
)
AS
BEGIN
    INSERT INTO [TBLTERMINALES] ([CODIGO], [NOMBRE], [LOCALIDADDANE], [BODEGA], [CONSECUTIVO])
    VALUES (@CODIGO, @NOMBRE, @LOCALIDADDANE, @BODEGA, @CONSECUTIVO)
END
GO

-- proc_TBLTERMINALESUpdate: Update of TBLTERMINALES (_TBLTERMINALES)
CREATE PROCEDURE [proc_TBLTERMINALESUpdate]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(4000),
    @LOCALIDADDANE varchar(5),
    @BODEGA varchar(3),
    @CONSECUTIVO varchar(3)
)
AS
BEGIN
    UPDATE [TBLTERMINALES]
    SET [NOMBRE] = @NOMBRE,
        [LOCALIDADDANE] = @LOCALIDADDANE,
        [BODEGA] = @BODEGA,
        [CONSECUTIVO] = @CONSECUTIVO
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLTERMINALESDelete: Delete of TBLTERMINALES (_TBLTERMINALES)
CREATE PROCEDURE [proc_TBLTERMINALESDelete]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    DELETE FROM [TBLTERMINALES]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLVENDEDORESNLoadAll: LoadAll of TBLVENDEDORESN (_TBLVENDEDORESN)
CREATE PROCEDURE [proc_TBLVENDEDORESNLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [CEDULA], [FECHAINGRESO], [COMISION], [RECAUDO0], [RECAUDO30], [RECAUDO60], [RECAUDO90], [EMAIL], [DIRECCION], [TELEFONOS], [CELULAR], [BIPPER], [CARGO], [LOCALIZACION], [CLASIFICACION], [PERSONA], [FECHANACIMIENTO], [SEXO], [CATEGORIA]
    FROM [TBLVENDEDORESN]
END
GO

-- proc_TBLVENDEDORESNLoadByPrimaryKey: LoadByPrimaryKey of TBLVENDEDORESN (_TBLVENDEDORESN)
CREATE PROCEDURE [proc_TBLVENDEDORESNLoadByPrimaryKey]
(
    @CODIGO varchar(4)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [CEDULA], [FECHAINGRESO], [COMISION], [RECAUDO0], [RECAUDO30], [RECAUDO60], [RECAUDO90], [EMAIL], [DIRECCION], [TELEFONOS], [CELULAR], [BIPPER], [CARGO], [LOCALIZACION], [CLASIFICACION], [PERSONA], [FECHANACIMIENTO], [SEXO], [CATEGORIA]
    FROM [TBLVENDEDORESN]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLVENDEDORESNInsert: Insert of TBLVENDEDORESN (_TBLVENDEDORESN)
CREATE PROCEDURE [proc_TBLVENDEDORESNInsert]
(
    @CODIGO varchar(4),
    @NOMBRE varchar(30),
    @CEDULA varchar(11),
    @FECHAINGRESO datetime,
    @COMISION decimal(18,2),
    @RECAUDO0 decimal(18,2),
    @RECAUDO30 decimal(18,2),
    @RECAUDO60 decimal(18,2),
    @RECAUDO90 decimal(18,2),
    @EMAIL varchar(20),
    @DIRECCION varchar(30),
    @TELEFONOS varchar(16),
    @CELULAR varchar(12),
    @BIPPER varchar(16),
    @CARGO varchar(40),
    @LOCALIZACION varchar(5),
    @CLASIFICACION varchar(5),
    @PERSONA varchar(5),
    @FECHANACIMIENTO datetime,
    @SEXO varchar(1),
    @CATEGORIA varchar(5)
)
AS
BEGIN
    INSERT INTO [TBLVENDEDORESN] ([CODIGO], [NOMBRE], [CEDULA], [FECHAINGRESO], [COMISION], [RECAUDO0], [RECAUDO30], [RECAUDO60], [RECAUDO90], [EMAIL], [DIRECCION], [TELEFONOS], [CELULAR], [BIPPER], [CARGO], [LOCALIZACION], [CLASIFICACION], [PERSONA], [FECHANACIMIENTO], [SEXO], [CATEGORIA])
    VALUES (@CODIGO, @NOMBRE, @CEDULA, @FECHAINGRESO, @COMISION, @RECAUDO0, @RECAUDO30, @RECAUDO60, @RECAUDO90, @EMAIL, @DIRECCION, @TELEFONOS, @CELULAR, @BIPPER, @CARGO, @LOCALIZACION, @CLASIFICACION, @PERSONA, @FECHANACIMIENTO, @SEXO, @CATEGORIA)
END
GO

-- proc_TBLVENDEDORESNUpdate: Update of TBLVENDEDORESN (_TBLVENDEDORESN)
CREATE PROCEDURE [proc_TBLVENDEDORESNUpdate]
(
    @CODIGO varchar(4),
    @NOMBRE varchar(30),
    @CEDULA varchar(11),
    @FECHAINGRESO datetime,
    @COMISION decimal(18,2),
    @RECAUDO0 decimal(18,2),
    @RECAUDO30 decimal(18,2),
    @RECAUDO60 decimal(18,2),
    @RECAUDO90 decimal(18,2),
    @EMAIL varchar(20),
    @DIRECCION varchar(30),
    @TELEFONOS varchar(16),
    @CELULAR varchar(12),
    @BIPPER varchar(16),
    @CARGO varchar(40),
    @LOCALIZACION varchar(5),
    @CLASIFICACION varchar(5),
    @PERSONA varchar(5),
    @FECHANACIMIENTO datetime,
    @SEXO varchar(1),
    @CATEGORIA varchar(5)
)
AS
BEGIN
    UPDATE [TBLVENDEDORESN]
    SET [NOMBRE] = @NOMBRE,
        [CEDULA] = @CEDULA,
        [FECHAINGRESO] = @FECHAINGRESO,
        [COMISION] = @COMISION,
        [RECAUDO0] = @RECAUDO0,
        [RECAUDO30] = @RECAUDO30,
        [RECAUDO60] = @RECAUDO60,
        [RECAUDO90] = @RECAUDO90,
        [EMAIL] = @EMAIL,
        [DIRECCION] = @DIRECCION,
        [TELEFONOS] = @TELEFONOS,
        [CELULAR] = @CELULAR,
        [BIPPER] = @BIPPER,
        [CARGO] = @CARGO,
        [LOCALIZACION] = @LOCALIZACION,
        [CLASIFICACION] = @CLASIFICACION,
        [PERSONA] = @PERSONA,
        [FECHANACIMIENTO] = @FECHANACIMIENTO,
        [SEXO] = @SEXO,
        [CATEGORIA] = @CATEGORIA
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLVENDEDORESNDelete: Delete of TBLVENDEDORESN (_TBLVENDEDORESN)
CREATE PROCEDURE [proc_TBLVENDEDORESNDelete]
(
    @CODIGO varchar(4)
)
AS
BEGIN
    DELETE FROM [TBLVENDEDORESN]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLZONASLoadAll: LoadAll of TBLZONAS (_TBLZONAS)
CREATE PROCEDURE [proc_TBLZONASLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [CODIGOLOCALIDAD]
    FROM [TBLZONAS]
END
GO

-- proc_TBLZONASLoadByPrimaryKey: LoadByPrimaryKey of TBLZONAS (_TBLZONAS)
CREATE PROCEDURE [proc_TBLZONASLoadByPrimaryKey]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [CODIGOLOCALIDAD]
    FROM [TBLZONAS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLZONASInsert: Insert of TBLZONAS (_TBLZONAS)
CREATE PROCEDURE [proc_TBLZONASInsert]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(30),
    @CODIGOLOCALIDAD varchar(8)
)
AS
BEGIN
    INSERT INTO [TBLZONAS] ([CODIGO], [NOMBRE], [CODIGOLOCALIDAD])
    VALUES (@CODIGO, @NOMBRE, @CODIGOLOCALIDAD)
END
GO

-- proc_TBLZONASUpdate: Update of TBLZONAS (_TBLZONAS)
CREATE PROCEDURE [proc_TBLZONASUpdate]
(
    @CODIGO varchar(3),
    @NOMBRE varchar(30),
    @CODIGOLOCALIDAD varchar(8)
)
AS
BEGIN
    UPDATE [TBLZONAS]
    SET [NOMBRE] = @NOMBRE,
        [CODIGOLOCALIDAD] = @CODIGOLOCALIDAD
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLZONASDelete: Delete of TBLZONAS (_TBLZONAS)
CREATE PROCEDURE [proc_TBLZONASDelete]
(
    @CODIGO varchar(3)
)
AS
BEGIN
    DELETE FROM [TBLZONAS]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLZONASRESTAURANTESLoadAll: LoadAll of TBLZONASRESTAURANTES (_TBLZONASRESTAURANTES)
CREATE PROCEDURE [proc_TBLZONASRESTAURANTESLoadAll]
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [ORDEN]
    FROM [TBLZONASRESTAURANTES]
END
GO

-- proc_TBLZONASRESTAURANTESLoadByPrimaryKey: LoadByPrimaryKey of TBLZONASRESTAURANTES (_TBLZONASRESTAURANTES)
CREATE PROCEDURE [proc_TBLZONASRESTAURANTESLoadByPrimaryKey]
(
    @CODIGO varchar(6)
)
AS
BEGIN
    SELECT [CODIGO], [NOMBRE], [ORDEN]
    FROM [TBLZONASRESTAURANTES]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLZONASRESTAURANTESInsert: Insert of TBLZONASRESTAURANTES (_TBLZONASRESTAURANTES)
CREATE PROCEDURE [proc_TBLZONASRESTAURANTESInsert]
(
    @CODIGO varchar(6),
    @NOMBRE varchar(30),
    @ORDEN int
)
AS
BEGIN
    INSERT INTO [TBLZONASRESTAURANTES] ([CODIGO], [NOMBRE], [ORDEN])
    VALUES (@CODIGO, @NOMBRE, @ORDEN)
END
GO

-- proc_TBLZONASRESTAURANTESUpdate: Update of TBLZONASRESTAURANTES (_TBLZONASRESTAURANTES)
CREATE PROCEDURE [proc_TBLZONASRESTAURANTESUpdate]
(
    @CODIGO varchar(6),
    @NOMBRE varchar(30),
    @ORDEN int
)
AS
BEGIN
    UPDATE [TBLZONASRESTAURANTES]
    SET [NOMBRE] = @NOMBRE,
        [ORDEN] = @ORDEN
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TBLZONASRESTAURANTESDelete: Delete of TBLZONASRESTAURANTES (_TBLZONASRESTAURANTES)
CREATE PROCEDURE [proc_TBLZONASRESTAURANTESDelete]
(
    @CODIGO varchar(6)
)
AS
BEGIN
    DELETE FROM [TBLZONASRESTAURANTES]
    WHERE [CODIGO] = @CODIGO
END
GO

-- proc_TiposAccionesLoadAll: LoadAll of TiposAcciones (_TiposAcciones)
CREATE PROCEDURE [proc_TiposAccionesLoadAll]
AS
BEGIN
    SELECT [Codigo], [Nombre]
    FROM [TiposAcciones]
END
GO

-- proc_TiposAccionesLoadByPrimaryKey: LoadByPrimaryKey of TiposAcciones (_TiposAcciones)
CREATE PROCEDURE [proc_TiposAccionesLoadByPrimaryKey]
(
    @Codigo varchar(4)
)
AS
BEGIN
    SELECT [Codigo], [Nombre]
    FROM [TiposAcciones]
    WHERE [Codigo] = @Codigo
END
GO

-- proc_TiposAccionesInsert: Insert of TiposAcciones (_TiposAcciones)
CREATE PROCEDURE [proc_TiposAccionesInsert]
(
    @Codigo varchar(4),
    @Nombre varchar(4000)
)
AS
BEGIN
    INSERT INTO [TiposAcciones] ([Codigo], [Nombre])
    VALUES (@Codigo, @Nombre)
END
GO

-- proc_TiposAccionesUpdate: Update of TiposAcciones (_TiposAcciones)
CREATE PROCEDURE [proc_TiposAccionesUpdate]
(
    @Codigo varchar(4),
    @Nombre varchar(4000)
)
AS
BEGIN
    UPDATE [TiposAcciones]
    SET [Nombre] = @Nombre
    WHERE [Codigo] = @Codigo
END
GO

-- proc_TiposAccionesDelete: Delete of TiposAcciones (_TiposAcciones)
CREATE PROCEDURE [proc_TiposAccionesDelete]
(
    @Codigo varchar(4)
)
AS
BEGIN
    DELETE FROM [TiposAcciones]
    WHERE [Codigo] = @Codigo
END
GO

-- proc_TiposArchivosLoadAll: LoadAll of TiposArchivos (_TiposArchivos)
CREATE PROCEDURE [proc_TiposArchivosLoadAll]
AS
BEGIN
    SELECT [Codigo], [Nombre]
    FROM [TiposArchivos]
END
GO

-- proc_TiposArchivosLoadByPrimaryKey: LoadByPrimaryKey of TiposArchivos (_TiposArchivos)
CREATE PROCEDURE [proc_TiposArchivosLoadByPrimaryKey]
(
    @Codigo varchar(4)
)
AS
BEGIN
    SELECT [Codigo], [Nombre]
    FROM [TiposArchivos]
    WHERE [Codigo] = @Codigo
END
GO

-- proc_TiposArchivosInsert: Insert of TiposArchivos (_TiposArchivos)
CREATE PROCEDURE [proc_TiposArchivosInsert]
(
    @Codigo varchar(4),
    @Nombre varchar(4000)
)
AS
BEGIN
    INSERT INTO [TiposArchivos] ([Codigo], [Nombre])
    VALUES (@Codigo, @Nombre)
END
GO

-- proc_TiposArchivosUpdate: Update of TiposArchivos (_TiposArchivos)
CREATE PROCEDURE [proc_TiposArchivosUpdate]
(
    @Codigo varchar(4),
    @Nombre varchar(4000)
)
AS
BEGIN
    UPDATE [TiposArchivos]
    SET [Nombre] = @Nombre
    WHERE [Codigo] = @Codigo
END
GO

-- proc_TiposArchivosDelete: Delete of TiposArchivos (_TiposArchivos)
CREATE PROCEDURE [proc_TiposArchivosDelete]
(
    @Codigo varchar(4)
)
AS
BEGIN
    DELETE FROM [TiposArchivos]
    WHERE [Codigo] = @Codigo
END
GO

-- proc_TiposCausasLoadAll: LoadAll of TiposCausas (_TiposCausas)
CREATE PROCEDURE [proc_TiposCausasLoadAll]
AS
BEGIN
    SELECT [Codigo], [Nombre]
    FROM [TiposCausas]
END
GO

-- proc_TiposCausasLoadByPrimaryKey: LoadByPrimaryKey of TiposCausas (_TiposCausas)
CREATE PROCEDURE [proc_TiposCausasLoadByPrimaryKey]
(
    @Codigo varchar(4)
)
AS
BEGIN
    SELECT [Codigo], [Nombre]
    FROM [TiposCausas]
    WHERE [Codigo] = @Codigo
END
GO

-- proc_TiposCausasInsert: Insert of TiposCausas (_TiposCausas)
CREATE PROCEDURE [proc_TiposCausasInsert]
(
    @Codigo varchar(4),
    @Nombre varchar(4000)
)
AS
BEGIN
    INSERT INTO [TiposCausas] ([Codigo], [Nombre])
    VALUES (@Codigo, @Nombre)
END
GO

-- proc_TiposCausasUpdate: Update of TiposCausas (_TiposCausas)
CREATE PROCEDURE [proc_TiposCausasUpdate]
(
    @Codigo varchar(4),
    @Nombre varchar(4000)
)
AS
BEGIN
    UPDATE [TiposCausas]
    SET [Nombre] = @Nombre
    WHERE [Codigo] = @Codigo
END
GO

-- proc_TiposCausasDelete: Delete of TiposCausas (_TiposCausas)
CREATE PROCEDURE [proc_TiposCausasDelete]
(
    @Codigo varchar(4)
)
AS
BEGIN
    DELETE FROM [TiposCausas]
    WHERE [Codigo] = @Codigo
END
GO

-- proc_TPVAsignadasLoadAll: LoadAll of TPVAsignadas (_TPVAsignadas)
CREATE PROCEDURE [proc_TPVAsignadasLoadAll]
AS
BEGIN
    SELECT [Usuario], [Terminal]
    FROM [TPVAsignadas]
END
GO

-- proc_TPVAsignadasLoadByPrimaryKey: LoadByPrimaryKey of TPVAsignadas (_TPVAsignadas)
CREATE PROCEDURE [proc_TPVAsignadasLoadByPrimaryKey]
(
    @Usuario nvarchar(256),
    @Terminal varchar(3)
)
AS
BEGIN
    SELECT [Usuario], [Terminal]
    FROM [TPVAsignadas]
    WHERE [Usuario] = @Usuario AND [Terminal] = @Terminal
END
GO

-- proc_TPVAsignadasInsert: Insert of TPVAsignadas (_TPVAsignadas)
CREATE PROCEDURE [proc_TPVAsignadasInsert]
(
    @Usuario nvarchar(256),
    @Terminal varchar(3)
)
AS
BEGIN
    INSERT INTO [TPVAsignadas] ([Usuario], [Terminal])
    VALUES (@Usuario, @Terminal)
END
GO

-- proc_TPVAsignadasUpdate: Update of TPVAsignadas (_TPVAsignadas)
CREATE PROCEDURE [proc_TPVAsignadasUpdate]
(
    @Usuario nvarchar(256),
    @Terminal varchar(3)
)
AS
BEGIN
    UPDATE [TPVAsignadas]
    SET [Usuario] = @Usuario
    WHERE [Usuario] = @Usuario AND [Terminal] = @Terminal
END
GO

-- proc_TPVAsignadasDelete: Delete of TPVAsignadas (_TPVAsignadas)
CREATE PROCEDURE [proc_TPVAsignadasDelete]
(
    @Usuario nvarchar(256),
    @Terminal varchar(3)
)
AS
BEGIN
    DELETE FROM [TPVAsignadas]
    WHERE [Usuario] = @Usuario AND [Terminal] = @Terminal
END
GO

-- proc_traslados1_2000LoadAll: LoadAll of traslados1_2000 (_traslados1_2000)
CREATE PROCEDURE [proc_traslados1_2000LoadAll]
AS
BEGIN
    SELECT [numero], [mes], [anulado], [fecha], [bodegahacia], [observaciones], [bodega], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NIT], [ESPERA], [NUM_DOC_ESPERA], [ZONA], [VALOR], [DOCUMENTO]
    FROM [traslados1_2000]
END
GO

-- proc_traslados1_2000LoadByPrimaryKey: LoadByPrimaryKey of traslados1_2000 (_traslados1_2000)
CREATE PROCEDURE [proc_traslados1_2000LoadByPrimaryKey]
(
    @Numero char(12)
)
AS
BEGIN
    SELECT [numero], [mes], [anulado], [fecha], [bodegahacia], [observaciones], [bodega], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NIT], [ESPERA], [NUM_DOC_ESPERA], [ZONA], [VALOR], [DOCUMENTO]
    FROM [traslados1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_traslados1_2000Insert: Insert of traslados1_2000 (_traslados1_2000)
CREATE PROCEDURE [proc_traslados1_2000Insert]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Fecha datetime,
    @Bodegahacia char(3),
    @Observaciones varchar(80),
    @Bodega char(3),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NIT char(11),
    @ESPERA int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3),
    @VALOR decimal(18,2),
    @DOCUMENTO char(12)
)
AS
BEGIN
    INSERT INTO [traslados1_2000] ([numero], [mes], [anulado], [fecha], [bodegahacia], [observaciones], [bodega], [FECHACREACION], [CLAVEUSUARIO], [TRASLADO_PYG], [NIT], [ESPERA], [NUM_DOC_ESPERA], [ZONA], [VALOR], [DOCUMENTO])
    VALUES (@Numero, @Mes, @Anulado, @Fecha, @Bodegahacia, @Observaciones, @Bodega, @FECHACREACION, @CLAVEUSUARIO, @TRASLADO_PYG, @NIT, @ESPERA, @NUM_DOC_ESPERA, @ZONA, @VALOR, @DOCUMENTO)
END
GO

-- proc_traslados1_2000Update: Update of traslados1_2000 (_traslados1_2000)
CREATE PROCEDURE [proc_traslados1_2000Update]
(
    @Numero char(12),
    @Mes char(6),
    @Anulado int,
    @Fecha datetime,
    @Bodegahacia char(3),
    @Observaciones varchar(80),
    @Bodega char(3),
    @FECHACREACION datetime,
    @CLAVEUSUARIO char(8),
    @TRASLADO_PYG int,
    @NIT char(11),
    @ESPERA int,
    @NUM_DOC_ESPERA varchar(12),
    @ZONA char(3),
    @VALOR decimal(18,2),
    @DOCUMENTO char(12)
)
AS
BEGIN
    UPDATE [traslados1_2000]
    SET [mes] = @Mes,
        [anulado] = @Anulado,
        [fecha] = @Fecha,
        [bodegahacia] = @Bodegahacia,
        [observaciones] = @Observaciones,
        [bodega] = @Bodega,
        [FECHACREACION] = @FECHACREACION,
        [CLAVEUSUARIO] = @CLAVEUSUARIO,
        [TRASLADO_PYG] = @TRASLADO_PYG,
        [NIT] = @NIT,
        [ESPERA] = @ESPERA,
        [NUM_DOC_ESPERA] = @NUM_DOC_ESPERA,
        [ZONA] = @ZONA,
        [VALOR] = @VALOR,
        [DOCUMENTO] = @DOCUMENTO
    WHERE [numero] = @Numero
END
GO

-- proc_traslados1_2000Delete: Delete of traslados1_2000 (_traslados1_2000)
CREATE PROCEDURE [proc_traslados1_2000Delete]
(
    @Numero char(12)
)
AS
BEGIN
    DELETE FROM [traslados1_2000]
    WHERE [numero] = @Numero
END
GO

-- proc_traslados2_2000LoadAll: LoadAll of traslados2_2000 (_traslados2_2000)
CREATE PROCEDURE [proc_traslados2_2000LoadAll]
AS
BEGIN
    SELECT [Id], [Numero], [Referencia], [Descripcion], [Valor], [Cantidad], [Descuento], [Tarifaiva], [Ensamblado], [Anulado], [Ccostos], [UNIDADMEDIDA]
    FROM [traslados2_2000]
END
GO

-- proc_traslados2_2000LoadByPrimaryKey: LoadByPrimaryKey of traslados2_2000 (_traslados2_2000)
CREATE PROCEDURE [proc_traslados2_2000LoadByPrimaryKey]
(
    @Id int
)
AS
BEGIN
    SELECT [Id], [Numero], [Referencia], [Descripcion], [Valor], [Cantidad], [Descuento], [Tarifaiva], [Ensamblado], [Anulado], [Ccostos], [UNIDADMEDIDA]
    FROM [traslados2_2000]
    WHERE [Id] = @Id
END
GO

-- proc_traslados2_2000Insert: Insert of traslados2_2000 (_traslados2_2000)
CREATE PROCEDURE [proc_traslados2_2000Insert]
(
    @Id int OUTPUT,
    @Numero char(12),
    @Referencia char(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Descuento decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Ensamblado int,
    @Anulado int,
    @Ccostos char(20),
    @UNIDADMEDIDA char(15)
)
AS
BEGIN
    INSERT INTO [traslados2_2000] ([Numero], [Referencia], [Descripcion], [Valor], [Cantidad], [Descuento], [Tarifaiva], [Ensamblado], [Anulado], [Ccostos], [UNIDADMEDIDA])
    VALUES (@Numero, @Referencia, @Descripcion, @Valor, @Cantidad, @Descuento, @Tarifaiva, @Ensamblado, @Anulado, @Ccostos, @UNIDADMEDIDA)
    SET @Id = SCOPE_IDENTITY()
END
GO

-- proc_traslados2_2000Update: Update of traslados2_2000 (_traslados2_2000)
CREATE PROCEDURE [proc_traslados2_2000Update]
(
    @Id int,
    @Numero char(12),
    @Referencia char(20),
    @Descripcion varchar(40),
    @Valor decimal(18,2),
    @Cantidad decimal(18,2),
    @Descuento decimal(18,2),
    @Tarifaiva decimal(18,2),
    @Ensamblado int,
    @Anulado int,
    @Ccostos char(20),
    @UNIDADMEDIDA char(15)
)
AS
BEGIN
    UPDATE [traslados2_2000]
    SET [Numero] = @Numero,
        [Referencia] = @Referencia,
        [Descripcion] = @Descripcion,
        [Valor] = @Valor,
        [Cantidad] = @Cantidad,
        [Descuento] = @Descuento,
        [Tarifaiva] = @Tarifaiva,
        [Ensamblado] = @Ensamblado,
        [Anulado] = @Anulado,
        [Ccostos] = @Ccostos,
        [UNIDADMEDIDA] = @UNIDADMEDIDA
    WHERE [Id] = @Id
END
GO

-- proc_traslados2_2000Delete: Delete of traslados2_2000 (_traslados2_2000)
CREATE PROCEDURE [proc_traslados2_2000Delete]
(
    @Id int
)
AS
BEGIN
    DELETE FROM [traslados2_2000]
    WHERE [Id] = @Id
END
GO

-- proc_VerificacionConductorEstañadoLoadAll: LoadAll of VerificacionConductorEstañado (_VerificacionConductorEstañado)
CREATE PROCEDURE [proc_VerificacionConductorEstañadoLoadAll]
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Reviso], [Aprobo], [MuestraVerificar]
    FROM [VerificacionConductorEstañado]
END
GO

-- proc_VerificacionConductorEstañadoLoadByPrimaryKey: LoadByPrimaryKey of VerificacionConductorEstañado (_VerificacionConductorEstañado)
CREATE PROCEDURE [proc_VerificacionConductorEstañadoLoadByPrimaryKey]
(
    @Consecutivo int
)
AS
BEGIN
    SELECT [Consecutivo], [Fecha], [Reviso], [Aprobo], [MuestraVerificar]
    FROM [VerificacionConductorEstañado]
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_VerificacionConductorEstañadoInsert: Insert of VerificacionConductorEstañado (_VerificacionConductorEstañado)
CREATE PROCEDURE [proc_VerificacionConductorEstañadoInsert]
(
    @Consecutivo int OUTPUT,
    @Fecha datetime,
    @Reviso varchar(20),
    @Aprobo varchar(20),
    @MuestraVerificar varchar(20)
)
AS
BEGIN
    INSERT INTO [VerificacionConductorEstañado] ([Fecha], [Reviso], [Aprobo], [MuestraVerificar])
    VALUES (@Fecha, @Reviso, @Aprobo, @MuestraVerificar)
    SET @Consecutivo = SCOPE_IDENTITY()
END
GO

-- proc_VerificacionConductorEstañadoUpdate: Update of VerificacionConductorEstañado (_VerificacionConductorEstañado)
CREATE PROCEDURE [proc_VerificacionConductorEstañadoUpdate]
(
    @Consecutivo int,
    @Fecha datetime,
    @Reviso varchar(20),
    @Aprobo varchar(20),
    @MuestraVerificar varchar(20)
)
AS
BEGIN
    UPDATE [VerificacionConductorEstañado]
    SET [Fecha] = @Fecha,
        [Reviso] = @Reviso,
        [Aprobo] = @Aprobo,
        [MuestraVerificar] = @MuestraVerificar
    WHERE [Consecutivo] = @Consecutivo
END
GO

-- proc_VerificacionConductorEstañadoDelete: Delete of VerificacionConductorEstañado (_VerificacionConductorEstañado)
CREATE PROCEDURE [proc_VerificacionConductorEstañadoDelete]
(
    @Consecutivo int
)
AS
BEGIN
    DELETE FROM [VerificacionConductorEstañado]
    WHERE [Consecutivo] = @Consecutivo
END
GO
